Namespace PB
Partial Class SDUI
    Inherits UIGenPart

    Friend WithEvents PriceBaseDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SeqCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QuotationExpiryDaysTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StkInterfaceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InvInterfaceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EnterPmtDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EnterDelDueDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ManualNosTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UpdateStockTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Interfacelab As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Behaviors As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EntryRules As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CogsCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SalesVolumeCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink21 As velvatix.UI.QueryLink
    Friend WithEvents Cal20Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal20TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents Cal10Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal10TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink20 As velvatix.UI.QueryLink
    Friend WithEvents Cal19Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal19TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents Cal09Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal09TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink19 As velvatix.UI.QueryLink
    Friend WithEvents Cal18Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal18TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents Cal08Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal08TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink18 As velvatix.UI.QueryLink
    Friend WithEvents Cal17Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal17TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents Cal07Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal07TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink17 As velvatix.UI.QueryLink
    Friend WithEvents Cal16Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal16TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents Cal06Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal06TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink16 As velvatix.UI.QueryLink
    Friend WithEvents Cal15Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal15TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents Cal05Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal05TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink15 As velvatix.UI.QueryLink
    Friend WithEvents Cal14Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal14TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents Cal04Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal04TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink14 As velvatix.UI.QueryLink
    Friend WithEvents Cal13Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal13TextBox As Gizmox.WebGUI.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.PriceBaseDateTextBox.Location = New System.Drawing.Point(206, 302)
        Me.PriceBaseDateTextBox.MaxLength = 1
        Me.PriceBaseDateTextBox.Name = "PriceBaseDateTextBox"
        Me.PriceBaseDateTextBox.Size = New System.Drawing.Size(41, 22)
        Me.PriceBaseDateTextBox.TabIndex = 8
        Me.SeqCodeTextBox.AllowDrag = False
        Me.SeqCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "SeqCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SeqCodeTextBox.Location = New System.Drawing.Point(206, 224)
        Me.SeqCodeTextBox.MaxLength = 5
        Me.SeqCodeTextBox.Name = "SeqCodeTextBox"
        Me.SeqCodeTextBox.Size = New System.Drawing.Size(102, 22)
        Me.SeqCodeTextBox.TabIndex = 5
        Me.QuotationExpiryDaysTextBox.AllowDrag = False
        Me.QuotationExpiryDaysTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "QuotationExpiryDays", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QuotationExpiryDaysTextBox.Location = New System.Drawing.Point(206, 250)
        Me.QuotationExpiryDaysTextBox.MaxLength = 1
        Me.QuotationExpiryDaysTextBox.Name = "QuotationExpiryDaysTextBox"
        Me.QuotationExpiryDaysTextBox.Size = New System.Drawing.Size(41, 22)
        Me.QuotationExpiryDaysTextBox.TabIndex = 6
        Me.StkInterfaceTextBox.AllowDrag = False
        Me.StkInterfaceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "StkInterface", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StkInterfaceTextBox.Location = New System.Drawing.Point(640, 158)
        Me.StkInterfaceTextBox.MaxLength = 5
        Me.StkInterfaceTextBox.Name = "StkInterfaceTextBox"
        Me.StkInterfaceTextBox.Size = New System.Drawing.Size(99, 22)
        Me.StkInterfaceTextBox.TabIndex = 10
        Me.InvInterfaceTextBox.AllowDrag = False
        Me.InvInterfaceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "InvInterface", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InvInterfaceTextBox.Location = New System.Drawing.Point(640, 130)
        Me.InvInterfaceTextBox.MaxLength = 5
        Me.InvInterfaceTextBox.Name = "InvInterfaceTextBox"
        Me.InvInterfaceTextBox.Size = New System.Drawing.Size(99, 22)
        Me.InvInterfaceTextBox.TabIndex = 9
        Me.EnterPmtDateTextBox.AllowDrag = False
        Me.EnterPmtDateTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.EnterPmtDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "EnterPmtDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EnterPmtDateTextBox.Location = New System.Drawing.Point(309, 103)
        Me.EnterPmtDateTextBox.MaxLength = 1
        Me.EnterPmtDateTextBox.Name = "EnterPmtDateTextBox"
        Me.EnterPmtDateTextBox.Size = New System.Drawing.Size(40, 22)
        Me.EnterPmtDateTextBox.TabIndex = 2
        Me.EnterDelDueDateTextBox.AllowDrag = False
        Me.EnterDelDueDateTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.EnterDelDueDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "EnterDelDueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EnterDelDueDateTextBox.Location = New System.Drawing.Point(309, 77)
        Me.EnterDelDueDateTextBox.MaxLength = 1
        Me.EnterDelDueDateTextBox.Name = "EnterDelDueDateTextBox"
        Me.EnterDelDueDateTextBox.Size = New System.Drawing.Size(40, 22)
        Me.EnterDelDueDateTextBox.TabIndex = 1
        Me.ManualNosTextBox.AllowDrag = False
        Me.ManualNosTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ManualNosTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ManualNos", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ManualNosTextBox.Location = New System.Drawing.Point(309, 51)
        Me.ManualNosTextBox.MaxLength = 1
        Me.ManualNosTextBox.Name = "ManualNosTextBox"
        Me.ManualNosTextBox.Size = New System.Drawing.Size(40, 22)
        Me.ManualNosTextBox.TabIndex = 0
        Me.UpdateStockTextBox.AllowDrag = False
        Me.UpdateStockTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.UpdateStockTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "UpdateStock", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdateStockTextBox.Location = New System.Drawing.Point(206, 276)
        Me.UpdateStockTextBox.MaxLength = 1
        Me.UpdateStockTextBox.Name = "UpdateStockTextBox"
        Me.UpdateStockTextBox.Size = New System.Drawing.Size(41, 22)
        Me.UpdateStockTextBox.TabIndex = 7
        Me.Interfacelab.CustomStyle = "stTitle"
        Me.Interfacelab.Location = New System.Drawing.Point(461, 96)
        Me.Interfacelab.Name = "Interfacelab"
        Me.Interfacelab.Size = New System.Drawing.Size(86, 27)
        Me.Interfacelab.TabIndex = 32
        Me.Interfacelab.Text = "Interface"
        Me.Behaviors.CustomStyle = "stTitle"
        Me.Behaviors.Location = New System.Drawing.Point(23, 187)
        Me.Behaviors.Name = "Behaviors"
        Me.Behaviors.Size = New System.Drawing.Size(93, 27)
        Me.Behaviors.TabIndex = 32
        Me.Behaviors.Text = "Behaviors"
        Me.EntryRules.CustomStyle = "stTitle"
        Me.EntryRules.Location = New System.Drawing.Point(23, 14)
        Me.EntryRules.Name = "EntryRules"
        Me.EntryRules.Size = New System.Drawing.Size(104, 27)
        Me.EntryRules.TabIndex = 30
        Me.EntryRules.Text = "Entry Rules"
        Me.CogsCodeTextBox.AllowDrag = False
        Me.CogsCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "CogsCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CogsCodeTextBox.Location = New System.Drawing.Point(185, 316)
        Me.CogsCodeTextBox.MaxLength = 2
        Me.CogsCodeTextBox.Name = "CogsCodeTextBox"
        Me.CogsCodeTextBox.Size = New System.Drawing.Size(45, 22)
        Me.CogsCodeTextBox.TabIndex = 41
        Me.SalesVolumeCodeTextBox.AllowDrag = False
        Me.SalesVolumeCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "SalesVolumeCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SalesVolumeCodeTextBox.Location = New System.Drawing.Point(671, 316)
        Me.SalesVolumeCodeTextBox.MaxLength = 2
        Me.SalesVolumeCodeTextBox.Name = "SalesVolumeCodeTextBox"
        Me.SalesVolumeCodeTextBox.Size = New System.Drawing.Size(52, 22)
        Me.SalesVolumeCodeTextBox.TabIndex = 42
        Me.QueryLink21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink21.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink21.DescriptionLabel = Me.Cal20Label
        Me.QueryLink21.DescriptionTextBox = Nothing
        Me.QueryLink21.LinkLabel = Nothing
        Me.QueryLink21.LinkSourceCode = "CD"
        Me.QueryLink21.LinkTextBox = Me.Cal20TextBox
        Me.QueryLink21.Location = New System.Drawing.Point(763, 267)
        Me.QueryLink21.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink21.Name = "QueryLink21"
        Me.QueryLink21.Prompt = ""
        Me.QueryLink21.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink21.TabIndex = 39
        Me.QueryLink21.TabStop = False
        Me.Cal20Label.Location = New System.Drawing.Point(790, 267)
        Me.Cal20Label.Name = "Cal20Label"
        Me.Cal20Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal20Label.TabIndex = 53
        Me.Cal20Label.Text = "..."
        Me.Cal20TextBox.AllowDrag = False
        Me.Cal20TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal20TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal20", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal20TextBox.Location = New System.Drawing.Point(671, 266)
        Me.Cal20TextBox.MaxLength = 5
        Me.Cal20TextBox.Name = "Cal20TextBox"
        Me.Cal20TextBox.Size = New System.Drawing.Size(83, 22)
        Me.Cal20TextBox.TabIndex = 40
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.Cal10Label
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "CD"
        Me.QueryLink11.LinkTextBox = Me.Cal10TextBox
        Me.QueryLink11.Location = New System.Drawing.Point(287, 263)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink11.TabIndex = 19
        Me.QueryLink11.TabStop = False
        Me.Cal10Label.Location = New System.Drawing.Point(314, 267)
        Me.Cal10Label.Name = "Cal10Label"
        Me.Cal10Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal10Label.TabIndex = 53
        Me.Cal10Label.Text = "..."
        Me.Cal10TextBox.AllowDrag = False
        Me.Cal10TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal10TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal10TextBox.Location = New System.Drawing.Point(185, 266)
        Me.Cal10TextBox.MaxLength = 5
        Me.Cal10TextBox.Name = "Cal10TextBox"
        Me.Cal10TextBox.Size = New System.Drawing.Size(99, 22)
        Me.Cal10TextBox.TabIndex = 19
        Me.QueryLink20.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink20.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink20.DescriptionLabel = Me.Cal19Label
        Me.QueryLink20.DescriptionTextBox = Nothing
        Me.QueryLink20.LinkLabel = Nothing
        Me.QueryLink20.LinkSourceCode = "CD"
        Me.QueryLink20.LinkTextBox = Me.Cal19TextBox
        Me.QueryLink20.Location = New System.Drawing.Point(763, 239)
        Me.QueryLink20.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink20.Name = "QueryLink20"
        Me.QueryLink20.Prompt = ""
        Me.QueryLink20.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink20.TabIndex = 37
        Me.QueryLink20.TabStop = False
        Me.Cal19Label.Location = New System.Drawing.Point(790, 239)
        Me.Cal19Label.Name = "Cal19Label"
        Me.Cal19Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal19Label.TabIndex = 52
        Me.Cal19Label.Text = "..."
        Me.Cal19TextBox.AllowDrag = False
        Me.Cal19TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal19TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal19", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal19TextBox.Location = New System.Drawing.Point(671, 238)
        Me.Cal19TextBox.MaxLength = 5
        Me.Cal19TextBox.Name = "Cal19TextBox"
        Me.Cal19TextBox.Size = New System.Drawing.Size(83, 22)
        Me.Cal19TextBox.TabIndex = 38
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.Cal09Label
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "CD"
        Me.QueryLink10.LinkTextBox = Me.Cal09TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(287, 235)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink10.TabIndex = 17
        Me.QueryLink10.TabStop = False
        Me.Cal09Label.Location = New System.Drawing.Point(314, 239)
        Me.Cal09Label.Name = "Cal09Label"
        Me.Cal09Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal09Label.TabIndex = 52
        Me.Cal09Label.Text = "..."
        Me.Cal09TextBox.AllowDrag = False
        Me.Cal09TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal09TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal09", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal09TextBox.Location = New System.Drawing.Point(185, 238)
        Me.Cal09TextBox.MaxLength = 5
        Me.Cal09TextBox.Name = "Cal09TextBox"
        Me.Cal09TextBox.Size = New System.Drawing.Size(99, 22)
        Me.Cal09TextBox.TabIndex = 17
        Me.QueryLink19.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink19.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink19.DescriptionLabel = Me.Cal18Label
        Me.QueryLink19.DescriptionTextBox = Nothing
        Me.QueryLink19.LinkLabel = Nothing
        Me.QueryLink19.LinkSourceCode = "CD"
        Me.QueryLink19.LinkTextBox = Me.Cal18TextBox
        Me.QueryLink19.Location = New System.Drawing.Point(763, 211)
        Me.QueryLink19.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink19.Name = "QueryLink19"
        Me.QueryLink19.Prompt = ""
        Me.QueryLink19.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink19.TabIndex = 35
        Me.QueryLink19.TabStop = False
        Me.Cal18Label.Location = New System.Drawing.Point(790, 211)
        Me.Cal18Label.Name = "Cal18Label"
        Me.Cal18Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal18Label.TabIndex = 51
        Me.Cal18Label.Text = "..."
        Me.Cal18TextBox.AllowDrag = False
        Me.Cal18TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal18TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal18", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal18TextBox.Location = New System.Drawing.Point(671, 210)
        Me.Cal18TextBox.MaxLength = 5
        Me.Cal18TextBox.Name = "Cal18TextBox"
        Me.Cal18TextBox.Size = New System.Drawing.Size(83, 22)
        Me.Cal18TextBox.TabIndex = 36
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.Cal08Label
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "CD"
        Me.QueryLink9.LinkTextBox = Me.Cal08TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(287, 207)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink9.TabIndex = 15
        Me.QueryLink9.TabStop = False
        Me.Cal08Label.Location = New System.Drawing.Point(314, 211)
        Me.Cal08Label.Name = "Cal08Label"
        Me.Cal08Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal08Label.TabIndex = 51
        Me.Cal08Label.Text = "..."
        Me.Cal08TextBox.AllowDrag = False
        Me.Cal08TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal08TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal08", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal08TextBox.Location = New System.Drawing.Point(185, 210)
        Me.Cal08TextBox.MaxLength = 5
        Me.Cal08TextBox.Name = "Cal08TextBox"
        Me.Cal08TextBox.Size = New System.Drawing.Size(99, 22)
        Me.Cal08TextBox.TabIndex = 15
        Me.QueryLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink18.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink18.DescriptionLabel = Me.Cal17Label
        Me.QueryLink18.DescriptionTextBox = Nothing
        Me.QueryLink18.LinkLabel = Nothing
        Me.QueryLink18.LinkSourceCode = "CD"
        Me.QueryLink18.LinkTextBox = Me.Cal17TextBox
        Me.QueryLink18.Location = New System.Drawing.Point(763, 184)
        Me.QueryLink18.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink18.Name = "QueryLink18"
        Me.QueryLink18.Prompt = ""
        Me.QueryLink18.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink18.TabIndex = 33
        Me.QueryLink18.TabStop = False
        Me.Cal17Label.Location = New System.Drawing.Point(790, 184)
        Me.Cal17Label.Name = "Cal17Label"
        Me.Cal17Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal17Label.TabIndex = 50
        Me.Cal17Label.Text = "..."
        Me.Cal17TextBox.AllowDrag = False
        Me.Cal17TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal17TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal17", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal17TextBox.Location = New System.Drawing.Point(671, 182)
        Me.Cal17TextBox.MaxLength = 5
        Me.Cal17TextBox.Name = "Cal17TextBox"
        Me.Cal17TextBox.Size = New System.Drawing.Size(83, 22)
        Me.Cal17TextBox.TabIndex = 32
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.Cal07Label
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "CD"
        Me.QueryLink8.LinkTextBox = Me.Cal07TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(287, 180)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink8.TabIndex = 13
        Me.QueryLink8.TabStop = False
        Me.Cal07Label.Location = New System.Drawing.Point(314, 184)
        Me.Cal07Label.Name = "Cal07Label"
        Me.Cal07Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal07Label.TabIndex = 50
        Me.Cal07Label.Text = "..."
        Me.Cal07TextBox.AllowDrag = False
        Me.Cal07TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal07TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal07", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal07TextBox.Location = New System.Drawing.Point(185, 182)
        Me.Cal07TextBox.MaxLength = 5
        Me.Cal07TextBox.Name = "Cal07TextBox"
        Me.Cal07TextBox.Size = New System.Drawing.Size(99, 22)
        Me.Cal07TextBox.TabIndex = 13
        Me.QueryLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink17.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink17.DescriptionLabel = Me.Cal16Label
        Me.QueryLink17.DescriptionTextBox = Nothing
        Me.QueryLink17.LinkLabel = Nothing
        Me.QueryLink17.LinkSourceCode = "CD"
        Me.QueryLink17.LinkTextBox = Me.Cal16TextBox
        Me.QueryLink17.Location = New System.Drawing.Point(763, 156)
        Me.QueryLink17.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink17.Name = "QueryLink17"
        Me.QueryLink17.Prompt = ""
        Me.QueryLink17.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink17.TabIndex = 31
        Me.QueryLink17.TabStop = False
        Me.Cal16Label.Location = New System.Drawing.Point(790, 156)
        Me.Cal16Label.Name = "Cal16Label"
        Me.Cal16Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal16Label.TabIndex = 49
        Me.Cal16Label.Text = "..."
        Me.Cal16TextBox.AllowDrag = False
        Me.Cal16TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal16TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal16", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal16TextBox.Location = New System.Drawing.Point(671, 154)
        Me.Cal16TextBox.MaxLength = 5
        Me.Cal16TextBox.Name = "Cal16TextBox"
        Me.Cal16TextBox.Size = New System.Drawing.Size(83, 22)
        Me.Cal16TextBox.TabIndex = 30
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.Cal06Label
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "CD"
        Me.QueryLink7.LinkTextBox = Me.Cal06TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(287, 152)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink7.TabIndex = 11
        Me.QueryLink7.TabStop = False
        Me.Cal06Label.Location = New System.Drawing.Point(314, 156)
        Me.Cal06Label.Name = "Cal06Label"
        Me.Cal06Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal06Label.TabIndex = 49
        Me.Cal06Label.Text = "..."
        Me.Cal06TextBox.AllowDrag = False
        Me.Cal06TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal06TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal06", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal06TextBox.Location = New System.Drawing.Point(185, 154)
        Me.Cal06TextBox.MaxLength = 5
        Me.Cal06TextBox.Name = "Cal06TextBox"
        Me.Cal06TextBox.Size = New System.Drawing.Size(99, 22)
        Me.Cal06TextBox.TabIndex = 11
        Me.QueryLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink16.DescriptionLabel = Me.Cal15Label
        Me.QueryLink16.DescriptionTextBox = Nothing
        Me.QueryLink16.LinkLabel = Nothing
        Me.QueryLink16.LinkSourceCode = "CD"
        Me.QueryLink16.LinkTextBox = Me.Cal15TextBox
        Me.QueryLink16.Location = New System.Drawing.Point(763, 127)
        Me.QueryLink16.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink16.Name = "QueryLink16"
        Me.QueryLink16.Prompt = ""
        Me.QueryLink16.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink16.TabIndex = 29
        Me.QueryLink16.TabStop = False
        Me.Cal15Label.Location = New System.Drawing.Point(790, 128)
        Me.Cal15Label.Name = "Cal15Label"
        Me.Cal15Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal15Label.TabIndex = 48
        Me.Cal15Label.Text = "..."
        Me.Cal15TextBox.AllowDrag = False
        Me.Cal15TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal15TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal15", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal15TextBox.Location = New System.Drawing.Point(671, 126)
        Me.Cal15TextBox.MaxLength = 5
        Me.Cal15TextBox.Name = "Cal15TextBox"
        Me.Cal15TextBox.Size = New System.Drawing.Size(83, 22)
        Me.Cal15TextBox.TabIndex = 28
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.Cal05Label
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "CD"
        Me.QueryLink6.LinkTextBox = Me.Cal05TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(287, 123)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink6.TabIndex = 9
        Me.QueryLink6.TabStop = False
        Me.Cal05Label.Location = New System.Drawing.Point(314, 128)
        Me.Cal05Label.Name = "Cal05Label"
        Me.Cal05Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal05Label.TabIndex = 48
        Me.Cal05Label.Text = "..."
        Me.Cal05TextBox.AllowDrag = False
        Me.Cal05TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal05TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal05", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal05TextBox.Location = New System.Drawing.Point(185, 126)
        Me.Cal05TextBox.MaxLength = 5
        Me.Cal05TextBox.Name = "Cal05TextBox"
        Me.Cal05TextBox.Size = New System.Drawing.Size(99, 22)
        Me.Cal05TextBox.TabIndex = 9
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Me.Cal14Label
        Me.QueryLink15.DescriptionTextBox = Nothing
        Me.QueryLink15.LinkLabel = Nothing
        Me.QueryLink15.LinkSourceCode = "CD"
        Me.QueryLink15.LinkTextBox = Me.Cal14TextBox
        Me.QueryLink15.Location = New System.Drawing.Point(763, 100)
        Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = ""
        Me.QueryLink15.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink15.TabIndex = 27
        Me.QueryLink15.TabStop = False
        Me.Cal14Label.Location = New System.Drawing.Point(790, 100)
        Me.Cal14Label.Name = "Cal14Label"
        Me.Cal14Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal14Label.TabIndex = 47
        Me.Cal14Label.Text = "..."
        Me.Cal14TextBox.AllowDrag = False
        Me.Cal14TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal14TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal14", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal14TextBox.Location = New System.Drawing.Point(671, 98)
        Me.Cal14TextBox.MaxLength = 5
        Me.Cal14TextBox.Name = "Cal14TextBox"
        Me.Cal14TextBox.Size = New System.Drawing.Size(83, 22)
        Me.Cal14TextBox.TabIndex = 27
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.Cal04Label
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "CD"
        Me.QueryLink5.LinkTextBox = Me.Cal04TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(287, 96)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink5.TabIndex = 17
        Me.QueryLink5.TabStop = False
        Me.Cal04Label.Location = New System.Drawing.Point(314, 100)
        Me.Cal04Label.Name = "Cal04Label"
        Me.Cal04Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal04Label.TabIndex = 47
        Me.Cal04Label.Text = "..."
        Me.Cal04TextBox.AllowDrag = False
        Me.Cal04TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Cal04TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal04", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cal04TextBox.Location = New System.Drawing.Point(185, 98)
        Me.Cal04TextBox.MaxLength = 5
        Me.Cal04TextBox.Name = "Cal04TextBox"
        Me.Cal04TextBox.Size = New System.Drawing.Size(99, 22)
        Me.Cal04TextBox.TabIndex = 7
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Me.Cal13Label
        Me.QueryLink14.DescriptionTextBox = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "CD"
        Me.QueryLink14.LinkTextBox = Me.Cal13TextBox
        Me.QueryLink14.Location = New System.Drawing.Point(763, 72)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(20, 19)
        Me.QueryLink14.TabIndex = 25
        Me.QueryLink14.TabStop = False
        Me.Cal13Label.Location = New System.Drawing.Point(790, 72)
        Me.Cal13Label.Name = "Cal13Label"
        Me.Cal13Label.Size = New System.Drawing.Size(18, 19)
        Me.Cal13Label.TabIndex = 46
        Me.Cal13Label.Text = "..."
        Me.Cal13TextBox.AllowDrag = False
        Me.Cal13TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
    End Sub
End Class
End Namespace
