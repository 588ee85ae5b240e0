Namespace HR
Partial Class ELCUI
    Inherits velvatix.UI.UIGenPart
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.CalendarLink1.TabStop = False
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ExpiryDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(827, 16)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 175
        Me.CalendarLink2.TabStop = False
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CN"
        Me.QueryLink1.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(844, 96)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 174
        Me.EffectiveDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "EffectiveDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EffectiveDateKryptonTextBox.Location = New System.Drawing.Point(426, 16)
        Me.EffectiveDateKryptonTextBox.Name = "EffectiveDateKryptonTextBox"
        Me.EffectiveDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EffectiveDateKryptonTextBox.TabIndex = 1
        Me.EffectiveDateKryptonTextBox.Tag = ""
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.EffectiveDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(526, 16)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 175
        Me.CalendarLink3.TabStop = False
        Me.VersionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Version", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VersionKryptonTextBox.Location = New System.Drawing.Point(3, 6)
        Me.VersionKryptonTextBox.Name = "VersionKryptonTextBox"
        Me.VersionKryptonTextBox.Size = New System.Drawing.Size(55, 22)
        Me.VersionKryptonTextBox.TabIndex = 0
        Me.readonly1.Controls.Add(Me.VersionKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(422, 6)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(80, 34)
        Me.readonly1.TabIndex = 1
        Me.ELCNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.ELCNavigator.Controls.Add(Me.navGeneral)
        Me.ELCNavigator.Controls.Add(Me.navExtInfo)
        Me.ELCNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ELCNavigator.Location = New System.Drawing.Point(0, 76)
        Me.ELCNavigator.Name = "ELCNavigator"
        Me.ELCNavigator.SelectedIndex = 0
        Me.ELCNavigator.Size = New System.Drawing.Size(982, 602)
        Me.ELCNavigator.TabIndex = 1
        Me.ELCNavigator.Text = "KryptonNavigator1"
        Me.navGeneral.Controls.Add(Me.EffectiveDateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CalendarLink2)
        Me.navGeneral.Controls.Add(Me.CalendarLink3)
        Me.navGeneral.Controls.Add(Me.CalendarLink1)
        Me.navGeneral.Controls.Add(Me.IssuedDateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.QueryLink1)
        Me.navGeneral.Controls.Add(Me.IssuedDateLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel1)
        Me.navGeneral.Controls.Add(Me.EffectiveDateLabel)
        Me.navGeneral.Controls.Add(Me.ExpiryDateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExpiryDateLabel)
        Me.navGeneral.Controls.Add(Me.BankNameLabel)
        Me.navGeneral.Controls.Add(Me.BankNameKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.BaseSalaryKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.BankAccLabel)
        Me.navGeneral.Controls.Add(Me.BaseSalaryLabel)
        Me.navGeneral.Controls.Add(Me.BankAccKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.BeneficiaryLabel)
        Me.navGeneral.Controls.Add(Me.ConvCodeLabel)
        Me.navGeneral.Controls.Add(Me.BeneficiaryKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.NotesKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc9Label)
        Me.navGeneral.Controls.Add(Me.ElcNotesLabel)
        Me.navGeneral.Controls.Add(Me.ExtDesc9KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value0KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc8Label)
        Me.navGeneral.Controls.Add(Me.Value0Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc8KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value1KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc7Label)
        Me.navGeneral.Controls.Add(Me.Value1Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc7KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value2KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc6Label)
        Me.navGeneral.Controls.Add(Me.Value2Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc6KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value3KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc5Label)
        Me.navGeneral.Controls.Add(Me.Value3Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc5KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value4KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc4Label)
        Me.navGeneral.Controls.Add(Me.Value4Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc4KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value5KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc3Label)
        Me.navGeneral.Controls.Add(Me.Value5Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc3KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value6KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc2Label)
        Me.navGeneral.Controls.Add(Me.Value6Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc2KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value7KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc1Label)
        Me.navGeneral.Controls.Add(Me.Value7Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc1KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value8KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ExtDesc0Label)
        Me.navGeneral.Controls.Add(Me.Value8Label)
        Me.navGeneral.Controls.Add(Me.ExtDesc0KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value9KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.Value9Label)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(974, 585)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        Me.navExtInfo.Controls.Add(Me.NcElc2KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.QueryLink5)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel11)
        Me.navExtInfo.Controls.Add(Me.QueryLink10)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel9)
        Me.navExtInfo.Controls.Add(Me.QueryLink9)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel8)
        Me.navExtInfo.Controls.Add(Me.QueryLink8)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel7)
        Me.navExtInfo.Controls.Add(Me.QueryLink6)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel6)
        Me.navExtInfo.Controls.Add(Me.QueryLink2)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel5)
        Me.navExtInfo.Controls.Add(Me.QueryLink11)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel4)
        Me.navExtInfo.Controls.Add(Me.QueryLink13)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel3)
        Me.navExtInfo.Controls.Add(Me.QueryLink14)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel2)
        Me.navExtInfo.Controls.Add(Me.QueryLink15)
        Me.navExtInfo.Controls.Add(Me.KryptonLabel10)
        Me.navExtInfo.Controls.Add(Me.QueryLink4)
        Me.navExtInfo.Controls.Add(Me.QueryLink3)
        Me.navExtInfo.Controls.Add(Me.QueryLink12)
        Me.navExtInfo.Controls.Add(Me.QueryLink16)
        Me.navExtInfo.Controls.Add(Me.QueryLink17)
        Me.navExtInfo.Controls.Add(Me.CalendarLink5)
        Me.navExtInfo.Controls.Add(Me.CalendarLink4)
        Me.navExtInfo.Controls.Add(Me.CalendarLink6)
        Me.navExtInfo.Controls.Add(Me.CalendarLink7)
        Me.navExtInfo.Controls.Add(Me.CalendarLink8)
        Me.navExtInfo.Controls.Add(Me.ElcValue39Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue39KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue38Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue38KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue37Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue37KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue36Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue36KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue35Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue35KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue34Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue34KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue33Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue33KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue32Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue32KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue31Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue31KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue30Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue30KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue29Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue29KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue28Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue28KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue27Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue27KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue26Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue26KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue25Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue25KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue24Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue24KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue23Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue23KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue22Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue22KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue21Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue21KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc9Label)
        Me.navExtInfo.Controls.Add(Me.NcElc9KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc8Label)
        Me.navExtInfo.Controls.Add(Me.NcElc8KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc7Label)
        Me.navExtInfo.Controls.Add(Me.NcElc7KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc6Label)
        Me.navExtInfo.Controls.Add(Me.NcElc6KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc5Label)
        Me.navExtInfo.Controls.Add(Me.NcElc5KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc4Label)
        Me.navExtInfo.Controls.Add(Me.NcElc4KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc3Label)
        Me.navExtInfo.Controls.Add(Me.NcElc3KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc2Label)
        Me.navExtInfo.Controls.Add(Me.NcElc1Label)
        Me.navExtInfo.Controls.Add(Me.NcElc1KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.NcElc0Label)
        Me.navExtInfo.Controls.Add(Me.NcElc0KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod5Label)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod5KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod4Label)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod4KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod3Label)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod3KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod2Label)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod2KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod1Label)
        Me.navExtInfo.Controls.Add(Me.ElcPeriod1KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcDate4Label)
        Me.navExtInfo.Controls.Add(Me.ElcDate4KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcDate3Label)
        Me.navExtInfo.Controls.Add(Me.ElcDate3KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcDate2Label)
        Me.navExtInfo.Controls.Add(Me.ElcDate2KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcDate1Label)
        Me.navExtInfo.Controls.Add(Me.ElcDate1KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcDate0Label)
        Me.navExtInfo.Controls.Add(Me.ElcDate0KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue20Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue20KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue19Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue19KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue18Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue18KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue17Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue17KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue16Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue16KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue15Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue15KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue14Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue14KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue13Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue13KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue12Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue12KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue11Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue11KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue10Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue10KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue09Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue09KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue08Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue08KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue07Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue07KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue06Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue06KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue05Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue05KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue04Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue04KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue03Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue03KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue02Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue02KryptonTextBox)
        Me.navExtInfo.Controls.Add(Me.ElcValue01Label)
        Me.navExtInfo.Controls.Add(Me.ElcValue01KryptonTextBox)
        Me.navExtInfo.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navExtInfo.Location = New System.Drawing.Point(0, 0)
        Me.navExtInfo.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExtInfo.Name = "navExtInfo"
        Me.navExtInfo.Size = New System.Drawing.Size(974, 576)
        Me.navExtInfo.TabIndex = 1
        Me.navExtInfo.Text = "Extended Info"
        Me.NcElc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc2KryptonTextBox.Location = New System.Drawing.Point(640, 230)
        Me.NcElc2KryptonTextBox.Name = "NcElc2KryptonTextBox"
        Me.NcElc2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc2KryptonTextBox.TabIndex = 51
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink5.LinkLabel = Me.NcElc9Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.NcElc9KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(747, 424)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 368
        Me.NcElc9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc9KryptonTextBox.Location = New System.Drawing.Point(640, 426)
        Me.NcElc9KryptonTextBox.Name = "NcElc9KryptonTextBox"
        Me.NcElc9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc9KryptonTextBox.TabIndex = 58
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.LinkLabel = Me.NcElc8Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.NcElc8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(747, 397)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 373
        Me.NcElc8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc8KryptonTextBox.Location = New System.Drawing.Point(640, 398)
        Me.NcElc8KryptonTextBox.Name = "NcElc8KryptonTextBox"
        Me.NcElc8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc8KryptonTextBox.TabIndex = 57
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.LinkLabel = Me.NcElc7Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.NcElc7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(747, 369)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 370
        Me.NcElc7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc7KryptonTextBox.Location = New System.Drawing.Point(640, 370)
        Me.NcElc7KryptonTextBox.Name = "NcElc7KryptonTextBox"
        Me.NcElc7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc7KryptonTextBox.TabIndex = 56
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.LinkLabel = Me.NcElc6Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.NcElc6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(747, 341)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 372
        Me.NcElc6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc6KryptonTextBox.Location = New System.Drawing.Point(640, 342)
        Me.NcElc6KryptonTextBox.Name = "NcElc6KryptonTextBox"
        Me.NcElc6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc6KryptonTextBox.TabIndex = 55
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Me.NcElc5Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.NcElc5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(747, 313)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 371
        Me.NcElc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc5KryptonTextBox.Location = New System.Drawing.Point(640, 314)
        Me.NcElc5KryptonTextBox.Name = "NcElc5KryptonTextBox"
        Me.NcElc5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc5KryptonTextBox.TabIndex = 54
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Me.NcElc4Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.NcElc4KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(747, 285)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 375
        Me.NcElc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc4KryptonTextBox.Location = New System.Drawing.Point(640, 286)
        Me.NcElc4KryptonTextBox.Name = "NcElc4KryptonTextBox"
        Me.NcElc4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc4KryptonTextBox.TabIndex = 53
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink11.LinkLabel = Me.NcElc3Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.NcElc3KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(747, 257)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 374
        Me.NcElc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc3KryptonTextBox.Location = New System.Drawing.Point(640, 258)
        Me.NcElc3KryptonTextBox.Name = "NcElc3KryptonTextBox"
        Me.NcElc3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc3KryptonTextBox.TabIndex = 52
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink13.LinkLabel = Me.NcElc2Label
        Me.QueryLink13.LinkSourceCode = ""
        Me.QueryLink13.LinkTextBox = Me.NcElc2KryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(747, 229)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink13.TabIndex = 366
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink14.LinkLabel = Me.NcElc1Label
        Me.QueryLink14.LinkSourceCode = ""
        Me.QueryLink14.LinkTextBox = Me.NcElc1KryptonTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(747, 201)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink14.TabIndex = 369
        Me.NcElc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "NcElc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcElc1KryptonTextBox.Location = New System.Drawing.Point(640, 202)
        Me.NcElc1KryptonTextBox.Name = "NcElc1KryptonTextBox"
        Me.NcElc1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcElc1KryptonTextBox.TabIndex = 50
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink15.LinkLabel = Me.NcElc0Label
        Me.QueryLink15.LinkSourceCode = ""
        Me.QueryLink15.LinkTextBox = Me.NcElc0KryptonTextBox
        Me.QueryLink15.Location = New System.Drawing.Point(747, 174)
        Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = ""
        Me.QueryLink15.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink15.TabIndex = 367
    End Sub
End Class
End Namespace
