Imports VELVATIX.Infrastructure
Imports Csla
Imports VELVATIX.Common
Imports VELVATIX.Finance
Imports VELVATIX.Posting
Imports VELVATIX.ExchangeRate
Imports VELVATIX.Data
Imports VELVATIX.Data.Buddies
Imports VELVATIX.Data.Master
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.PO
Imports VELVATIX.Master

Namespace PO
Partial Public Class PDUI
    Inherits velvatix.UI.UIGenPart

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.navCalculation.Controls.Add(Me.QueryLink11)
        Me.navCalculation.Controls.Add(Me.Cal04TextBox)
        Me.navCalculation.Controls.Add(Me.QueryLink12)
        Me.navCalculation.Controls.Add(Me.No04)
        Me.navCalculation.Controls.Add(Me.QueryLink13)
        Me.navCalculation.Controls.Add(Me.Cal05TextBox)
        Me.navCalculation.Controls.Add(Me.QueryLink14)
        Me.navCalculation.Controls.Add(Me.No05)
        Me.navCalculation.Controls.Add(Me.QueryLink7)
        Me.navCalculation.Controls.Add(Me.Cal06TextBox)
        Me.navCalculation.Controls.Add(Me.QueryLink6)
        Me.navCalculation.Controls.Add(Me.No06)
        Me.navCalculation.Controls.Add(Me.QueryLink5)
        Me.navCalculation.Controls.Add(Me.Cal07TextBox)
        Me.navCalculation.Controls.Add(Me.QueryLink4)
        Me.navCalculation.Controls.Add(Me.No07)
        Me.navCalculation.Controls.Add(Me.QueryLink3)
        Me.navCalculation.Controls.Add(Me.Cal08TextBox)
        Me.navCalculation.Controls.Add(Me.QueryLink2)
        Me.navCalculation.Controls.Add(Me.No08)
        Me.navCalculation.Controls.Add(Me.QueryLink1)
        Me.navCalculation.Controls.Add(Me.Cal09TextBox)
        Me.navCalculation.Controls.Add(Me.No17)
        Me.navCalculation.Controls.Add(Me.No09)
        Me.navCalculation.Controls.Add(Me.Cal17TextBox)
        Me.navCalculation.Controls.Add(Me.Cal10TextBox)
        Me.navCalculation.Controls.Add(Me.No16)
        Me.navCalculation.Controls.Add(Me.No10)
        Me.navCalculation.Controls.Add(Me.Cal16TextBox)
        Me.navCalculation.Controls.Add(Me.Cal11TextBox)
        Me.navCalculation.Controls.Add(Me.No15)
        Me.navCalculation.Controls.Add(Me.No11)
        Me.navCalculation.Controls.Add(Me.Cal15TextBox)
        Me.navCalculation.Controls.Add(Me.Cal12TextBox)
        Me.navCalculation.Controls.Add(Me.No14)
        Me.navCalculation.Controls.Add(Me.No12)
        Me.navCalculation.Controls.Add(Me.Cal14TextBox)
        Me.navCalculation.Controls.Add(Me.Cal13TextBox)
        Me.navCalculation.Controls.Add(Me.No13)
        Me.navCalculation.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navCalculation.Location = New System.Drawing.Point(0, 0)
        Me.navCalculation.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCalculation.Name = "navCalculation"
        Me.navCalculation.Size = New System.Drawing.Size(928, 616)
        Me.navCalculation.TabIndex = 1
        Me.navCalculation.Text = "Calculation"
        '
        'OverrideBpcKryptonTextBox
        '
        Me.OverrideBpcKryptonTextBox.AllowDrag = False
        Me.OverrideBpcKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.OverrideBpcKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "OverrideBpc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OverrideBpcKryptonTextBox.Location = New System.Drawing.Point(205, 49)
        Me.OverrideBpcKryptonTextBox.MaxLength = 1
        Me.OverrideBpcKryptonTextBox.Name = "OverrideBpcKryptonTextBox"
        Me.OverrideBpcKryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.OverrideBpcKryptonTextBox.TabIndex = 0
        '
        'ControlLabel
        '
        Me.ControlLabel.CustomStyle = "stTitle"
        Me.ControlLabel.Location = New System.Drawing.Point(471, 386)
        Me.ControlLabel.Name = "ControlLabel"
        Me.ControlLabel.Size = New System.Drawing.Size(74, 27)
        Me.ControlLabel.TabIndex = 108
        Me.ControlLabel.Text = "Control"
        '
        'InventoryLabel
        '
        Me.InventoryLabel.CustomStyle = "stTitle"
        Me.InventoryLabel.Location = New System.Drawing.Point(467, 231)
        Me.InventoryLabel.Name = "InventoryLabel"
        Me.InventoryLabel.Size = New System.Drawing.Size(92, 27)
        Me.InventoryLabel.TabIndex = 108
        Me.InventoryLabel.Text = "Inventory"
        '
        'POLineLabel
        '
        Me.POLineLabel.CustomStyle = "stTitle"
        Me.POLineLabel.Location = New System.Drawing.Point(467, 10)
        Me.POLineLabel.Name = "POLineLabel"
        Me.POLineLabel.Size = New System.Drawing.Size(75, 27)
        Me.POLineLabel.TabIndex = 108
        Me.POLineLabel.Text = "PO Line"
        '
        'AveValueTextBox
        '
        Me.AveValueTextBox.AllowDrag = False
        Me.AveValueTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AveValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "AveValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AveValueTextBox.Location = New System.Drawing.Point(691, 342)
        Me.AveValueTextBox.MaxLength = 5
        Me.AveValueTextBox.Name = "AveValueTextBox"
        Me.AveValueTextBox.Size = New System.Drawing.Size(71, 22)
        Me.AveValueTextBox.TabIndex = 42
        '
        'LatValueTextBox
        '
        Me.LatValueTextBox.AllowDrag = False
        Me.LatValueTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.LatValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "LatValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LatValueTextBox.Location = New System.Drawing.Point(691, 311)
        Me.LatValueTextBox.MaxLength = 5
        Me.LatValueTextBox.Name = "LatValueTextBox"
        Me.LatValueTextBox.Size = New System.Drawing.Size(71, 22)
        Me.LatValueTextBox.TabIndex = 41
        '
        'StdValueTextBox
        '
        Me.StdValueTextBox.AllowDrag = False
        Me.StdValueTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.StdValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "StdValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StdValueTextBox.Location = New System.Drawing.Point(691, 280)
        Me.StdValueTextBox.MaxLength = 5
        Me.StdValueTextBox.Name = "StdValueTextBox"
        Me.StdValueTextBox.Size = New System.Drawing.Size(71, 22)
        Me.StdValueTextBox.TabIndex = 40
        '
        'ExpValueKryptonTextBox
        '
        Me.ExpValueKryptonTextBox.AllowDrag = False
        Me.ExpValueKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ExpValueKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "ExpValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExpValueKryptonTextBox.Location = New System.Drawing.Point(691, 505)
        Me.ExpValueKryptonTextBox.MaxLength = 5
        Me.ExpValueKryptonTextBox.Name = "ExpValueKryptonTextBox"
        Me.ExpValueKryptonTextBox.Size = New System.Drawing.Size(71, 22)
        Me.ExpValueKryptonTextBox.TabIndex = 45
        '
        'BudgetValueTextBox
        '
        Me.BudgetValueTextBox.AllowDrag = False
        Me.BudgetValueTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.BudgetValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "BudgetValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetValueTextBox.Location = New System.Drawing.Point(691, 474)
        Me.BudgetValueTextBox.MaxLength = 5
        Me.BudgetValueTextBox.Name = "BudgetValueTextBox"
        Me.BudgetValueTextBox.Size = New System.Drawing.Size(71, 22)
        Me.BudgetValueTextBox.TabIndex = 44
        '
        'MatchValue4TextBox
        '
        Me.MatchValue4TextBox.AllowDrag = False
        Me.MatchValue4TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.MatchValue4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "MatchValue4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MatchValue4TextBox.Location = New System.Drawing.Point(691, 190)
        Me.MatchValue4TextBox.MaxLength = 5
        Me.MatchValue4TextBox.Name = "MatchValue4TextBox"
        Me.MatchValue4TextBox.Size = New System.Drawing.Size(71, 22)
        Me.MatchValue4TextBox.TabIndex = 39
        '
        'MatchValue3TextBox
        '
        Me.MatchValue3TextBox.AllowDrag = False
        Me.MatchValue3TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.MatchValue3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "MatchValue3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MatchValue3TextBox.Location = New System.Drawing.Point(691, 159)
        Me.MatchValue3TextBox.MaxLength = 5
        Me.MatchValue3TextBox.Name = "MatchValue3TextBox"
        Me.MatchValue3TextBox.Size = New System.Drawing.Size(71, 22)
        Me.MatchValue3TextBox.TabIndex = 38
        '
        'MatchValue2TextBox
        '
        Me.MatchValue2TextBox.AllowDrag = False
        Me.MatchValue2TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.MatchValue2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "MatchValue2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MatchValue2TextBox.Location = New System.Drawing.Point(691, 128)
        Me.MatchValue2TextBox.MaxLength = 5
        Me.MatchValue2TextBox.Name = "MatchValue2TextBox"
        Me.MatchValue2TextBox.Size = New System.Drawing.Size(71, 22)
        Me.MatchValue2TextBox.TabIndex = 37
        '
        'MatchValue1TextBox
        '
        Me.MatchValue1TextBox.AllowDrag = False
        Me.MatchValue1TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.MatchValue1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "MatchValue1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MatchValue1TextBox.Location = New System.Drawing.Point(691, 97)
        Me.MatchValue1TextBox.MaxLength = 5
        Me.MatchValue1TextBox.Name = "MatchValue1TextBox"
        Me.MatchValue1TextBox.Size = New System.Drawing.Size(71, 22)
        Me.MatchValue1TextBox.TabIndex = 36
        '
        'SplitValueTextBox
        '
        Me.SplitValueTextBox.AllowDrag = False
        Me.SplitValueTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SplitValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "SplitValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SplitValueTextBox.Location = New System.Drawing.Point(691, 440)
        Me.SplitValueTextBox.MaxLength = 5
        Me.SplitValueTextBox.Name = "SplitValueTextBox"
        Me.SplitValueTextBox.Size = New System.Drawing.Size(71, 22)
        Me.SplitValueTextBox.TabIndex = 43
        '
        'LineValueTextBox
        '
        Me.LineValueTextBox.AllowDrag = False
        Me.LineValueTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.LineValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "LineValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineValueTextBox.Location = New System.Drawing.Point(691, 50)
        Me.LineValueTextBox.MaxLength = 5
        Me.LineValueTextBox.Name = "LineValueTextBox"
        Me.LineValueTextBox.Size = New System.Drawing.Size(71, 22)
        Me.LineValueTextBox.TabIndex = 35
        '
        'Cal17ModeTextBox
        '
        Me.Cal17ModeTextBox.AllowDrag = False
        Me.Cal17ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal17ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal17Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal17ModeTextBox.Location = New System.Drawing.Point(205, 568)
        Me.Cal17ModeTextBox.MaxLength = 1
        Me.Cal17ModeTextBox.Name = "Cal17ModeTextBox"
        Me.Cal17ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal17ModeTextBox.TabIndex = 34
        '
        'Cal16ModeTextBox
        '
        Me.Cal16ModeTextBox.AllowDrag = False
        Me.Cal16ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal16ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal16Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal16ModeTextBox.Location = New System.Drawing.Point(205, 539)
        Me.Cal16ModeTextBox.MaxLength = 1
        Me.Cal16ModeTextBox.Name = "Cal16ModeTextBox"
        Me.Cal16ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal16ModeTextBox.TabIndex = 32
        '
        'Cal15ModeTextBox
        '
        Me.Cal15ModeTextBox.AllowDrag = False
        Me.Cal15ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal15ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal15Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal15ModeTextBox.Location = New System.Drawing.Point(205, 510)
        Me.Cal15ModeTextBox.MaxLength = 1
        Me.Cal15ModeTextBox.Name = "Cal15ModeTextBox"
        Me.Cal15ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal15ModeTextBox.TabIndex = 30
        '
        'Cal14ModeTextBox
        '
        Me.Cal14ModeTextBox.AllowDrag = False
        Me.Cal14ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal14ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal14Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal14ModeTextBox.Location = New System.Drawing.Point(205, 481)
        Me.Cal14ModeTextBox.MaxLength = 1
        Me.Cal14ModeTextBox.Name = "Cal14ModeTextBox"
        Me.Cal14ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal14ModeTextBox.TabIndex = 28
        '
        'Cal13ModeTextBox
        '
        Me.Cal13ModeTextBox.AllowDrag = False
        Me.Cal13ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal13ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal13Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal13ModeTextBox.Location = New System.Drawing.Point(205, 450)
        Me.Cal13ModeTextBox.MaxLength = 1
        Me.Cal13ModeTextBox.Name = "Cal13ModeTextBox"
        Me.Cal13ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal13ModeTextBox.TabIndex = 26
        '
        'Cal12ModeTextBox
        '
        Me.Cal12ModeTextBox.AllowDrag = False
        Me.Cal12ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal12ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal12Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal12ModeTextBox.Location = New System.Drawing.Point(205, 419)
        Me.Cal12ModeTextBox.MaxLength = 1
        Me.Cal12ModeTextBox.Name = "Cal12ModeTextBox"
        Me.Cal12ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal12ModeTextBox.TabIndex = 24
        '
        'Cal11ModeTextBox
        '
        Me.Cal11ModeTextBox.AllowDrag = False
        Me.Cal11ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal11ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal11Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal11ModeTextBox.Location = New System.Drawing.Point(205, 388)
        Me.Cal11ModeTextBox.MaxLength = 1
        Me.Cal11ModeTextBox.Name = "Cal11ModeTextBox"
        Me.Cal11ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal11ModeTextBox.TabIndex = 22
        '
        'Cal10ModeTextBox
        '
        Me.Cal10ModeTextBox.AllowDrag = False
        Me.Cal10ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal10ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal10Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal10ModeTextBox.Location = New System.Drawing.Point(205, 357)
        Me.Cal10ModeTextBox.MaxLength = 1
        Me.Cal10ModeTextBox.Name = "Cal10ModeTextBox"
        Me.Cal10ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal10ModeTextBox.TabIndex = 20
        '
        'Cal09ModeTextBox
        '
        Me.Cal09ModeTextBox.AllowDrag = False
        Me.Cal09ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal09ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal09Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal09ModeTextBox.Location = New System.Drawing.Point(205, 326)
        Me.Cal09ModeTextBox.MaxLength = 1
        Me.Cal09ModeTextBox.Name = "Cal09ModeTextBox"
        Me.Cal09ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal09ModeTextBox.TabIndex = 18
        '
        'Cal08ModeTextBox
        '
        Me.Cal08ModeTextBox.AllowDrag = False
        Me.Cal08ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal08ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal08Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal08ModeTextBox.Location = New System.Drawing.Point(205, 295)
        Me.Cal08ModeTextBox.MaxLength = 1
        Me.Cal08ModeTextBox.Name = "Cal08ModeTextBox"
        Me.Cal08ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal08ModeTextBox.TabIndex = 16
        '
        'Cal07ModeTextBox
        '
        Me.Cal07ModeTextBox.AllowDrag = False
        Me.Cal07ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal07ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal07Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal07ModeTextBox.Location = New System.Drawing.Point(205, 264)
        Me.Cal07ModeTextBox.MaxLength = 1
        Me.Cal07ModeTextBox.Name = "Cal07ModeTextBox"
        Me.Cal07ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal07ModeTextBox.TabIndex = 14
        '
        'Cal06ModeTextBox
        '
        Me.Cal06ModeTextBox.AllowDrag = False
        Me.Cal06ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal06ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal06Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal06ModeTextBox.Location = New System.Drawing.Point(205, 233)
        Me.Cal06ModeTextBox.MaxLength = 1
        Me.Cal06ModeTextBox.Name = "Cal06ModeTextBox"
        Me.Cal06ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal06ModeTextBox.TabIndex = 12
        '
        'Cal05ModeTextBox
        '
        Me.Cal05ModeTextBox.AllowDrag = False
        Me.Cal05ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal05ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal05Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal05ModeTextBox.Location = New System.Drawing.Point(205, 202)
        Me.Cal05ModeTextBox.MaxLength = 1
        Me.Cal05ModeTextBox.Name = "Cal05ModeTextBox"
        Me.Cal05ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal05ModeTextBox.TabIndex = 10
        '
        'Cal04ModeTextBox
        '
        Me.Cal04ModeTextBox.AllowDrag = False
        Me.Cal04ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal04ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal04Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal04ModeTextBox.Location = New System.Drawing.Point(205, 171)
        Me.Cal04ModeTextBox.MaxLength = 1
        Me.Cal04ModeTextBox.Name = "Cal04ModeTextBox"
        Me.Cal04ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal04ModeTextBox.TabIndex = 8
        '
        'Cal03ModeTextBox
        '
        Me.Cal03ModeTextBox.AllowDrag = False
        Me.Cal03ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal03ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal03Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal03ModeTextBox.Location = New System.Drawing.Point(205, 140)
        Me.Cal03ModeTextBox.MaxLength = 1
        Me.Cal03ModeTextBox.Name = "Cal03ModeTextBox"
        Me.Cal03ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal03ModeTextBox.TabIndex = 6
        '
        'Cal02ModeTextBox
        '
        Me.Cal02ModeTextBox.AllowDrag = False
        Me.Cal02ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal02ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal02Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal02ModeTextBox.Location = New System.Drawing.Point(205, 109)
        Me.Cal02ModeTextBox.MaxLength = 1
        Me.Cal02ModeTextBox.Name = "Cal02ModeTextBox"
        Me.Cal02ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal02ModeTextBox.TabIndex = 4
        '
        'Cal01ModeTextBox
        '
        Me.Cal01ModeTextBox.AllowDrag = False
        Me.Cal01ModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal01ModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Cal01Mode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal01ModeTextBox.Location = New System.Drawing.Point(205, 78)
        Me.Cal01ModeTextBox.MaxLength = 1
        Me.Cal01ModeTextBox.Name = "Cal01ModeTextBox"
        Me.Cal01ModeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.Cal01ModeTextBox.TabIndex = 2
        '
        'QueryLink30
        '
        Me.QueryLink30.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink30.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink30.DescriptionLabel = Me.KryptonLabel28
        Me.QueryLink30.DescriptionTextBox = Nothing
        Me.QueryLink30.LinkLabel = Nothing
        Me.QueryLink30.LinkSourceCode = "CD"
        Me.QueryLink30.LinkTextBox = Me.ExpValueKryptonTextBox
        Me.QueryLink30.Location = New System.Drawing.Point(769, 505)
        Me.QueryLink30.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink30.Name = "QueryLink30"
        Me.QueryLink30.Prompt = ""
        Me.QueryLink30.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink30.TabIndex = 39
        Me.QueryLink30.TabStop = False
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.Location = New System.Drawing.Point(800, 507)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel28.TabIndex = 0
        Me.KryptonLabel28.Text = "..."
        '
        'QueryLink29
        '
        Me.QueryLink29.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink29.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink29.DescriptionLabel = Me.KryptonLabel27
        Me.QueryLink29.DescriptionTextBox = Nothing
        Me.QueryLink29.LinkLabel = Nothing
        Me.QueryLink29.LinkSourceCode = "CD"
        Me.QueryLink29.LinkTextBox = Me.BudgetValueTextBox
        Me.QueryLink29.Location = New System.Drawing.Point(769, 474)
        Me.QueryLink29.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink29.Name = "QueryLink29"
        Me.QueryLink29.Prompt = ""
        Me.QueryLink29.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink29.TabIndex = 39
        Me.QueryLink29.TabStop = False
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.Location = New System.Drawing.Point(800, 476)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel27.TabIndex = 0
        Me.KryptonLabel27.Text = "..."
        '
        'QueryLink28
        '
        Me.QueryLink28.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink28.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink28.DescriptionLabel = Me.KryptonLabel26
        Me.QueryLink28.DescriptionTextBox = Nothing
        Me.QueryLink28.LinkLabel = Nothing
        Me.QueryLink28.LinkSourceCode = "CD"
        Me.QueryLink28.LinkTextBox = Me.SplitValueTextBox
        Me.QueryLink28.Location = New System.Drawing.Point(769, 440)
        Me.QueryLink28.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink28.Name = "QueryLink28"
        Me.QueryLink28.Prompt = ""
        Me.QueryLink28.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink28.TabIndex = 39
        Me.QueryLink28.TabStop = False
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(800, 442)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel26.TabIndex = 0
        Me.KryptonLabel26.Text = "..."
        '
        'QueryLink27
        '
        Me.QueryLink27.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink27.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink27.DescriptionLabel = Me.KryptonLabel25
        Me.QueryLink27.DescriptionTextBox = Nothing
        Me.QueryLink27.LinkLabel = Nothing
        Me.QueryLink27.LinkSourceCode = "CD"
        Me.QueryLink27.LinkTextBox = Me.AveValueTextBox
        Me.QueryLink27.Location = New System.Drawing.Point(769, 340)
        Me.QueryLink27.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink27.Name = "QueryLink27"
        Me.QueryLink27.Prompt = ""
        Me.QueryLink27.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink27.TabIndex = 39
        Me.QueryLink27.TabStop = False
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(800, 342)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel25.TabIndex = 0
        Me.KryptonLabel25.Text = "..."
        '
        'QueryLink26
        '
        Me.QueryLink26.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink26.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink26.DescriptionLabel = Me.KryptonLabel24
        Me.QueryLink26.DescriptionTextBox = Nothing
        Me.QueryLink26.LinkLabel = Nothing
        Me.QueryLink26.LinkSourceCode = "CD"
        Me.QueryLink26.LinkTextBox = Me.LatValueTextBox
        Me.QueryLink26.Location = New System.Drawing.Point(769, 311)
        Me.QueryLink26.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink26.Name = "QueryLink26"
        Me.QueryLink26.Prompt = ""
        Me.QueryLink26.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink26.TabIndex = 39
        Me.QueryLink26.TabStop = False
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(800, 313)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel24.TabIndex = 0
        Me.KryptonLabel24.Text = "..."
        '
        'QueryLink25
        '
        Me.QueryLink25.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink25.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink25.DescriptionLabel = Me.KryptonLabel23
        Me.QueryLink25.DescriptionTextBox = Nothing
        Me.QueryLink25.LinkLabel = Nothing
        Me.QueryLink25.LinkSourceCode = "CD"
        Me.QueryLink25.LinkTextBox = Me.StdValueTextBox
        Me.QueryLink25.Location = New System.Drawing.Point(769, 280)
        Me.QueryLink25.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink25.Name = "QueryLink25"
        Me.QueryLink25.Prompt = ""
        Me.QueryLink25.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink25.TabIndex = 39
        Me.QueryLink25.TabStop = False
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(800, 282)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel23.TabIndex = 0
        Me.KryptonLabel23.Text = "..."
        '
        'QueryLink24
        '
        Me.QueryLink24.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink24.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink24.DescriptionLabel = Me.KryptonLabel22
        Me.QueryLink24.DescriptionTextBox = Nothing
        Me.QueryLink24.LinkLabel = Nothing
        Me.QueryLink24.LinkSourceCode = "CD"
        Me.QueryLink24.LinkTextBox = Me.MatchValue4TextBox
        Me.QueryLink24.Location = New System.Drawing.Point(769, 188)
        Me.QueryLink24.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink24.Name = "QueryLink24"
        Me.QueryLink24.Prompt = ""
        Me.QueryLink24.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink24.TabIndex = 39
        Me.QueryLink24.TabStop = False
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(800, 190)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel22.TabIndex = 0
        Me.KryptonLabel22.Text = "..."
        '
        'QueryLink23
        '
        Me.QueryLink23.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink23.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink23.DescriptionLabel = Me.KryptonLabel21
        Me.QueryLink23.DescriptionTextBox = Nothing
        Me.QueryLink23.LinkLabel = Nothing
        Me.QueryLink23.LinkSourceCode = "CD"
        Me.QueryLink23.LinkTextBox = Me.MatchValue3TextBox
        Me.QueryLink23.Location = New System.Drawing.Point(769, 159)
        Me.QueryLink23.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink23.Name = "QueryLink23"
        Me.QueryLink23.Prompt = ""
        Me.QueryLink23.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink23.TabIndex = 39
        Me.QueryLink23.TabStop = False
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(800, 161)
    End Sub
End Class
End Namespace
