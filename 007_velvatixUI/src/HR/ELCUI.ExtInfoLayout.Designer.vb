Namespace HR
Partial Public Class ELCUI
    Inherits velvatix.UI.UIGenPart

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.NcElc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc0KryptonTextBox.Location = New System.Drawing.Point(640, 174)
        Me.NcElc0KryptonTextBox.Name = "NcElc0KryptonTextBox"
        Me.NcElc0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc0KryptonTextBox.TabIndex = 49
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "Period"
        Me.QueryLink4.LinkTextBox = Me.ElcPeriod5KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(953, 117)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 354
        Me.ElcPeriod5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcPeriod5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcPeriod5KryptonTextBox.Location = New System.Drawing.Point(851, 118)
        Me.ElcPeriod5KryptonTextBox.Name = "ElcPeriod5KryptonTextBox"
        Me.ElcPeriod5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcPeriod5KryptonTextBox.TabIndex = 48
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "Period"
        Me.QueryLink3.LinkTextBox = Me.ElcPeriod4KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(953, 90)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 355
        Me.ElcPeriod4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcPeriod4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcPeriod4KryptonTextBox.Location = New System.Drawing.Point(851, 90)
        Me.ElcPeriod4KryptonTextBox.Name = "ElcPeriod4KryptonTextBox"
        Me.ElcPeriod4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcPeriod4KryptonTextBox.TabIndex = 47
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "Period"
        Me.QueryLink12.LinkTextBox = Me.ElcPeriod3KryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(953, 61)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink12.TabIndex = 353
        Me.ElcPeriod3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcPeriod3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcPeriod3KryptonTextBox.Location = New System.Drawing.Point(851, 62)
        Me.ElcPeriod3KryptonTextBox.Name = "ElcPeriod3KryptonTextBox"
        Me.ElcPeriod3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcPeriod3KryptonTextBox.TabIndex = 46
        Me.QueryLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink16.DescriptionLabel = Nothing
        Me.QueryLink16.LinkLabel = Nothing
        Me.QueryLink16.LinkSourceCode = "Period"
        Me.QueryLink16.LinkTextBox = Me.ElcPeriod2KryptonTextBox
        Me.QueryLink16.Location = New System.Drawing.Point(953, 33)
        Me.QueryLink16.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink16.Name = "QueryLink16"
        Me.QueryLink16.Prompt = ""
        Me.QueryLink16.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink16.TabIndex = 351
        Me.ElcPeriod2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcPeriod2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcPeriod2KryptonTextBox.Location = New System.Drawing.Point(851, 34)
        Me.ElcPeriod2KryptonTextBox.Name = "ElcPeriod2KryptonTextBox"
        Me.ElcPeriod2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcPeriod2KryptonTextBox.TabIndex = 45
        Me.QueryLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink17.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink17.DescriptionLabel = Nothing
        Me.QueryLink17.LinkLabel = Nothing
        Me.QueryLink17.LinkSourceCode = "Period"
        Me.QueryLink17.LinkTextBox = Me.ElcPeriod1KryptonTextBox
        Me.QueryLink17.Location = New System.Drawing.Point(953, 6)
        Me.QueryLink17.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink17.Name = "QueryLink17"
        Me.QueryLink17.Prompt = ""
        Me.QueryLink17.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink17.TabIndex = 352
        Me.ElcPeriod1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcPeriod1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcPeriod1KryptonTextBox.Location = New System.Drawing.Point(851, 6)
        Me.ElcPeriod1KryptonTextBox.Name = "ElcPeriod1KryptonTextBox"
        Me.ElcPeriod1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcPeriod1KryptonTextBox.TabIndex = 44
        Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink5.DateTextBox = Me.ElcDate4KryptonTextBox
        Me.CalendarLink5.LinkLabel = Nothing
        Me.CalendarLink5.Location = New System.Drawing.Point(740, 118)
        Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink5.Name = "CalendarLink5"
        Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink5.TabIndex = 349
        Me.CalendarLink5.TabStop = False
        Me.ElcDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcDate4KryptonTextBox.Location = New System.Drawing.Point(640, 118)
        Me.ElcDate4KryptonTextBox.Name = "ElcDate4KryptonTextBox"
        Me.ElcDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcDate4KryptonTextBox.TabIndex = 43
        Me.ElcDate4KryptonTextBox.Tag = ""
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.ElcDate3KryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(740, 90)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 350
        Me.CalendarLink4.TabStop = False
        Me.ElcDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcDate3KryptonTextBox.Location = New System.Drawing.Point(640, 90)
        Me.ElcDate3KryptonTextBox.Name = "ElcDate3KryptonTextBox"
        Me.ElcDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcDate3KryptonTextBox.TabIndex = 42
        Me.ElcDate3KryptonTextBox.Tag = ""
        Me.CalendarLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink6.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink6.DateTextBox = Me.ElcDate2KryptonTextBox
        Me.CalendarLink6.LinkLabel = Nothing
        Me.CalendarLink6.Location = New System.Drawing.Point(740, 62)
        Me.CalendarLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink6.Name = "CalendarLink6"
        Me.CalendarLink6.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink6.TabIndex = 348
        Me.CalendarLink6.TabStop = False
        Me.ElcDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcDate2KryptonTextBox.Location = New System.Drawing.Point(640, 62)
        Me.ElcDate2KryptonTextBox.Name = "ElcDate2KryptonTextBox"
        Me.ElcDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcDate2KryptonTextBox.TabIndex = 41
        Me.ElcDate2KryptonTextBox.Tag = ""
        Me.CalendarLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink7.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink7.DateTextBox = Me.ElcDate1KryptonTextBox
        Me.CalendarLink7.LinkLabel = Nothing
        Me.CalendarLink7.Location = New System.Drawing.Point(740, 34)
        Me.CalendarLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink7.Name = "CalendarLink7"
        Me.CalendarLink7.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink7.TabIndex = 346
        Me.CalendarLink7.TabStop = False
        Me.ElcDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcDate1KryptonTextBox.Location = New System.Drawing.Point(640, 34)
        Me.ElcDate1KryptonTextBox.Name = "ElcDate1KryptonTextBox"
        Me.ElcDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcDate1KryptonTextBox.TabIndex = 40
        Me.ElcDate1KryptonTextBox.Tag = ""
        Me.CalendarLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink8.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink8.DateTextBox = Me.ElcDate0KryptonTextBox
        Me.CalendarLink8.LinkLabel = Nothing
        Me.CalendarLink8.Location = New System.Drawing.Point(740, 6)
        Me.CalendarLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink8.Name = "CalendarLink8"
        Me.CalendarLink8.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink8.TabIndex = 347
        Me.CalendarLink8.TabStop = False
        Me.ElcDate0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcDate0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcDate0KryptonTextBox.Location = New System.Drawing.Point(640, 6)
        Me.ElcDate0KryptonTextBox.Name = "ElcDate0KryptonTextBox"
        Me.ElcDate0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcDate0KryptonTextBox.TabIndex = 39
        Me.ElcDate0KryptonTextBox.Tag = ""
        Me.ElcValue39KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue39", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue39KryptonTextBox.Location = New System.Drawing.Point(359, 538)
        Me.ElcValue39KryptonTextBox.Name = "ElcValue39KryptonTextBox"
        Me.ElcValue39KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue39KryptonTextBox.TabIndex = 38
        Me.ElcValue38KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue38", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue38KryptonTextBox.Location = New System.Drawing.Point(359, 510)
        Me.ElcValue38KryptonTextBox.Name = "ElcValue38KryptonTextBox"
        Me.ElcValue38KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue38KryptonTextBox.TabIndex = 37
        Me.ElcValue37KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue37", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue37KryptonTextBox.Location = New System.Drawing.Point(359, 482)
        Me.ElcValue37KryptonTextBox.Name = "ElcValue37KryptonTextBox"
        Me.ElcValue37KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue37KryptonTextBox.TabIndex = 36
        Me.ElcValue36KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue36", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue36KryptonTextBox.Location = New System.Drawing.Point(359, 454)
        Me.ElcValue36KryptonTextBox.Name = "ElcValue36KryptonTextBox"
        Me.ElcValue36KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue36KryptonTextBox.TabIndex = 35
        Me.ElcValue35KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue35", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue35KryptonTextBox.Location = New System.Drawing.Point(359, 426)
        Me.ElcValue35KryptonTextBox.Name = "ElcValue35KryptonTextBox"
        Me.ElcValue35KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue35KryptonTextBox.TabIndex = 34
        Me.ElcValue34KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue34", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue34KryptonTextBox.Location = New System.Drawing.Point(359, 398)
        Me.ElcValue34KryptonTextBox.Name = "ElcValue34KryptonTextBox"
        Me.ElcValue34KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue34KryptonTextBox.TabIndex = 33
        Me.ElcValue33KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue33", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue33KryptonTextBox.Location = New System.Drawing.Point(359, 370)
        Me.ElcValue33KryptonTextBox.Name = "ElcValue33KryptonTextBox"
        Me.ElcValue33KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue33KryptonTextBox.TabIndex = 32
        Me.ElcValue32KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue32", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue32KryptonTextBox.Location = New System.Drawing.Point(359, 342)
        Me.ElcValue32KryptonTextBox.Name = "ElcValue32KryptonTextBox"
        Me.ElcValue32KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue32KryptonTextBox.TabIndex = 31
        Me.ElcValue31KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue31", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue31KryptonTextBox.Location = New System.Drawing.Point(359, 314)
        Me.ElcValue31KryptonTextBox.Name = "ElcValue31KryptonTextBox"
        Me.ElcValue31KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue31KryptonTextBox.TabIndex = 30
        Me.ElcValue30KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue30", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue30KryptonTextBox.Location = New System.Drawing.Point(359, 286)
        Me.ElcValue30KryptonTextBox.Name = "ElcValue30KryptonTextBox"
        Me.ElcValue30KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue30KryptonTextBox.TabIndex = 29
        Me.ElcValue29KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue29", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue29KryptonTextBox.Location = New System.Drawing.Point(359, 258)
        Me.ElcValue29KryptonTextBox.Name = "ElcValue29KryptonTextBox"
        Me.ElcValue29KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue29KryptonTextBox.TabIndex = 28
        Me.ElcValue28KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue28", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue28KryptonTextBox.Location = New System.Drawing.Point(359, 230)
        Me.ElcValue28KryptonTextBox.Name = "ElcValue28KryptonTextBox"
        Me.ElcValue28KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue28KryptonTextBox.TabIndex = 27
        Me.ElcValue27KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue27", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue27KryptonTextBox.Location = New System.Drawing.Point(359, 202)
        Me.ElcValue27KryptonTextBox.Name = "ElcValue27KryptonTextBox"
        Me.ElcValue27KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue27KryptonTextBox.TabIndex = 26
        Me.ElcValue26KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue26", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue26KryptonTextBox.Location = New System.Drawing.Point(359, 174)
        Me.ElcValue26KryptonTextBox.Name = "ElcValue26KryptonTextBox"
        Me.ElcValue26KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue26KryptonTextBox.TabIndex = 25
        Me.ElcValue25KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue25", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue25KryptonTextBox.Location = New System.Drawing.Point(359, 146)
        Me.ElcValue25KryptonTextBox.Name = "ElcValue25KryptonTextBox"
        Me.ElcValue25KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue25KryptonTextBox.TabIndex = 24
        Me.ElcValue24KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue24", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue24KryptonTextBox.Location = New System.Drawing.Point(359, 118)
        Me.ElcValue24KryptonTextBox.Name = "ElcValue24KryptonTextBox"
        Me.ElcValue24KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue24KryptonTextBox.TabIndex = 23
        Me.ElcValue23KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue23", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue23KryptonTextBox.Location = New System.Drawing.Point(359, 90)
        Me.ElcValue23KryptonTextBox.Name = "ElcValue23KryptonTextBox"
        Me.ElcValue23KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue23KryptonTextBox.TabIndex = 22
        Me.ElcValue22KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue22", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue22KryptonTextBox.Location = New System.Drawing.Point(359, 62)
        Me.ElcValue22KryptonTextBox.Name = "ElcValue22KryptonTextBox"
        Me.ElcValue22KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue22KryptonTextBox.TabIndex = 21
        Me.ElcValue21KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue21", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue21KryptonTextBox.Location = New System.Drawing.Point(359, 34)
        Me.ElcValue21KryptonTextBox.Name = "ElcValue21KryptonTextBox"
        Me.ElcValue21KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue21KryptonTextBox.TabIndex = 20
        Me.ElcValue20KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue20", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue20KryptonTextBox.Location = New System.Drawing.Point(148, 538)
        Me.ElcValue20KryptonTextBox.Name = "ElcValue20KryptonTextBox"
        Me.ElcValue20KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue20KryptonTextBox.TabIndex = 19
        Me.ElcValue19KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue19", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue19KryptonTextBox.Location = New System.Drawing.Point(148, 510)
        Me.ElcValue19KryptonTextBox.Name = "ElcValue19KryptonTextBox"
        Me.ElcValue19KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue19KryptonTextBox.TabIndex = 18
        Me.ElcValue18KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue18", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue18KryptonTextBox.Location = New System.Drawing.Point(148, 482)
        Me.ElcValue18KryptonTextBox.Name = "ElcValue18KryptonTextBox"
        Me.ElcValue18KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue18KryptonTextBox.TabIndex = 17
        Me.ElcValue17KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue17", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue17KryptonTextBox.Location = New System.Drawing.Point(148, 454)
        Me.ElcValue17KryptonTextBox.Name = "ElcValue17KryptonTextBox"
        Me.ElcValue17KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue17KryptonTextBox.TabIndex = 16
        Me.ElcValue16KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue16", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue16KryptonTextBox.Location = New System.Drawing.Point(148, 426)
        Me.ElcValue16KryptonTextBox.Name = "ElcValue16KryptonTextBox"
        Me.ElcValue16KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue16KryptonTextBox.TabIndex = 15
        Me.ElcValue15KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue15", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue15KryptonTextBox.Location = New System.Drawing.Point(148, 398)
        Me.ElcValue15KryptonTextBox.Name = "ElcValue15KryptonTextBox"
        Me.ElcValue15KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue15KryptonTextBox.TabIndex = 14
        Me.ElcValue14KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue14", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue14KryptonTextBox.Location = New System.Drawing.Point(148, 370)
        Me.ElcValue14KryptonTextBox.Name = "ElcValue14KryptonTextBox"
        Me.ElcValue14KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue14KryptonTextBox.TabIndex = 13
        Me.ElcValue13KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue13", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue13KryptonTextBox.Location = New System.Drawing.Point(148, 342)
        Me.ElcValue13KryptonTextBox.Name = "ElcValue13KryptonTextBox"
        Me.ElcValue13KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue13KryptonTextBox.TabIndex = 12
        Me.ElcValue12KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue12", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue12KryptonTextBox.Location = New System.Drawing.Point(148, 314)
    End Sub

End Class
End Namespace
