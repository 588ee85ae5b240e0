Imports Gizmox.WebGUI.Forms

Namespace WF
Partial Public Class WDTUI
    Inherits velvatix.UI.UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Message2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "Message2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Message2KryptonTextBox.Location = New System.Drawing.Point(523, 189)
        Message2KryptonTextBox.Name = "Message2KryptonTextBox"
        Message2KryptonTextBox.Size = New System.Drawing.Size(317, 22)
        Message2KryptonTextBox.TabIndex = 20
        Message3KryptonTextBox.AllowDrag = False
        Message3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "Message3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Message3KryptonTextBox.Location = New System.Drawing.Point(523, 216)
        Message3KryptonTextBox.Name = "Message3KryptonTextBox"
        Message3KryptonTextBox.Size = New System.Drawing.Size(317, 22)
        Message3KryptonTextBox.TabIndex = 22
        Message4KryptonTextBox.AllowDrag = False
        Message4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "Message4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Message4KryptonTextBox.Location = New System.Drawing.Point(523, 243)
        Message4KryptonTextBox.Name = "Message4KryptonTextBox"
        Message4KryptonTextBox.Size = New System.Drawing.Size(317, 22)
        Message4KryptonTextBox.TabIndex = 24
        Message5KryptonTextBox.AllowDrag = False
        Message5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "Message5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Message5KryptonTextBox.Location = New System.Drawing.Point(523, 270)
        Message5KryptonTextBox.Name = "Message5KryptonTextBox"
        Message5KryptonTextBox.Size = New System.Drawing.Size(317, 22)
        Message5KryptonTextBox.TabIndex = 26
        KryptonLabel5.Location = New System.Drawing.Point(282, 164)
        KryptonLabel5.Name = "KryptonLabel5"
        KryptonLabel5.Size = New System.Drawing.Size(229, 23)
        KryptonLabel5.TabIndex = 166
        KryptonLabel5.Text = "..."
        lnkRC1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        lnkRC1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        lnkRC1.BackColor = System.Drawing.Color.Transparent
        lnkRC1.DescriptionLabel = KryptonLabel5
        lnkRC1.DescriptionTextBox = Nothing
        lnkRC1.Filters = Nothing
        lnkRC1.LinkLabel = Nothing
        lnkRC1.LinkSourceCode = "WDE"
        lnkRC1.LinkTextBox = Me.ReleaseCondition1KryptonTextBox
        lnkRC1.Location = New System.Drawing.Point(252, 162)
        lnkRC1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        lnkRC1.MaximumSize = New System.Drawing.Size(22, 22)
        lnkRC1.MinimumSize = New System.Drawing.Size(20, 20)
        lnkRC1.Name = "lnkRC1"
        lnkRC1.Prompt = ""
        lnkRC1.Size = New System.Drawing.Size(22, 22)
        lnkRC1.TabIndex = 168
        KryptonLabel8.Location = New System.Drawing.Point(282, 192)
        KryptonLabel8.Name = "KryptonLabel8"
        KryptonLabel8.Size = New System.Drawing.Size(229, 23)
        KryptonLabel8.TabIndex = 166
        KryptonLabel8.Text = "..."
        lnkRC2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        lnkRC2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        lnkRC2.BackColor = System.Drawing.Color.Transparent
        lnkRC2.DescriptionLabel = KryptonLabel8
        lnkRC2.DescriptionTextBox = Nothing
        lnkRC2.Filters = Nothing
        lnkRC2.LinkLabel = Nothing
        lnkRC2.LinkSourceCode = "WDE"
        lnkRC2.LinkTextBox = Me.ReleaseCondition2KryptonTextBox
        lnkRC2.Location = New System.Drawing.Point(252, 190)
        lnkRC2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        lnkRC2.MaximumSize = New System.Drawing.Size(22, 22)
        lnkRC2.MinimumSize = New System.Drawing.Size(20, 20)
        lnkRC2.Name = "lnkRC2"
        lnkRC2.Prompt = ""
        lnkRC2.Size = New System.Drawing.Size(22, 22)
        lnkRC2.TabIndex = 168
        KryptonLabel11.Location = New System.Drawing.Point(282, 223)
        KryptonLabel11.Name = "KryptonLabel11"
        KryptonLabel11.Size = New System.Drawing.Size(229, 23)
        KryptonLabel11.TabIndex = 166
        KryptonLabel11.Text = "..."
        lnkRC3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        lnkRC3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        lnkRC3.BackColor = System.Drawing.Color.Transparent
        lnkRC3.DescriptionLabel = KryptonLabel11
        lnkRC3.DescriptionTextBox = Nothing
        lnkRC3.Filters = Nothing
        lnkRC3.LinkLabel = Nothing
        lnkRC3.LinkSourceCode = "WDE"
        lnkRC3.LinkTextBox = Me.ReleaseCondition3KryptonTextBox
        lnkRC3.Location = New System.Drawing.Point(252, 221)
        lnkRC3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        lnkRC3.MaximumSize = New System.Drawing.Size(22, 22)
        lnkRC3.MinimumSize = New System.Drawing.Size(20, 20)
        lnkRC3.Name = "lnkRC3"
        lnkRC3.Prompt = ""
        lnkRC3.Size = New System.Drawing.Size(22, 22)
        lnkRC3.TabIndex = 168
        KryptonLabel12.Location = New System.Drawing.Point(282, 245)
        KryptonLabel12.Name = "KryptonLabel12"
        KryptonLabel12.Size = New System.Drawing.Size(229, 23)
        KryptonLabel12.TabIndex = 166
        KryptonLabel12.Text = "..."
        lnkRC4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        lnkRC4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        lnkRC4.BackColor = System.Drawing.Color.Transparent
        lnkRC4.DescriptionLabel = KryptonLabel12
        lnkRC4.DescriptionTextBox = Nothing
        lnkRC4.Filters = Nothing
        lnkRC4.LinkLabel = Nothing
        lnkRC4.LinkSourceCode = "WDE"
        lnkRC4.LinkTextBox = Me.ReleaseCondition4KryptonTextBox
        lnkRC4.Location = New System.Drawing.Point(252, 243)
        lnkRC4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        lnkRC4.MaximumSize = New System.Drawing.Size(22, 22)
        lnkRC4.MinimumSize = New System.Drawing.Size(20, 20)
        lnkRC4.Name = "lnkRC4"
        lnkRC4.Prompt = ""
        lnkRC4.Size = New System.Drawing.Size(22, 22)
        lnkRC4.TabIndex = 168
        KryptonLabel15.Location = New System.Drawing.Point(282, 270)
        KryptonLabel15.Name = "KryptonLabel15"
        KryptonLabel15.Size = New System.Drawing.Size(229, 23)
        KryptonLabel15.TabIndex = 166
        KryptonLabel15.Text = "..."
        lnkRC5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        lnkRC5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        lnkRC5.BackColor = System.Drawing.Color.Transparent
        lnkRC5.DescriptionLabel = KryptonLabel15
        lnkRC5.DescriptionTextBox = Nothing
        lnkRC5.Filters = Nothing
        lnkRC5.LinkLabel = Nothing
        lnkRC5.LinkSourceCode = "WDE"
        lnkRC5.LinkTextBox = Me.ReleaseCondition5KryptonTextBox
        lnkRC5.Location = New System.Drawing.Point(252, 268)
        lnkRC5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        lnkRC5.MaximumSize = New System.Drawing.Size(22, 22)
        lnkRC5.MinimumSize = New System.Drawing.Size(20, 20)
        lnkRC5.Name = "lnkRC5"
        lnkRC5.Prompt = ""
        lnkRC5.Size = New System.Drawing.Size(22, 22)
        lnkRC5.TabIndex = 168
        KryptonLabel16.Location = New System.Drawing.Point(354, 509)
        KryptonLabel16.Name = "KryptonLabel16"
        KryptonLabel16.Size = New System.Drawing.Size(18, 19)
        KryptonLabel16.TabIndex = 166
        KryptonLabel16.Text = "..."
        QueryLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        QueryLink2.BackColor = System.Drawing.Color.Transparent
        QueryLink2.DescriptionLabel = KryptonLabel16
        QueryLink2.DescriptionTextBox = Nothing
        QueryLink2.Filters = Nothing
        QueryLink2.LinkLabel = Nothing
        QueryLink2.LinkSourceCode = "MCD"
        QueryLink2.LinkTextBox = Me.ApprovedMailTextBox
        QueryLink2.Location = New System.Drawing.Point(328, 503)
        QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        QueryLink2.MaximumSize = New System.Drawing.Size(22, 22)
        QueryLink2.MinimumSize = New System.Drawing.Size(20, 20)
        QueryLink2.Name = "QueryLink2"
        QueryLink2.Prompt = ""
        QueryLink2.Size = New System.Drawing.Size(22, 22)
        QueryLink2.TabIndex = 168
        ApprovedMailTextBox.AllowDrag = False
        ApprovedMailTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "ApprovedMail", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        ApprovedMailTextBox.Location = New System.Drawing.Point(192, 504)
        ApprovedMailTextBox.Name = "ApprovedMailTextBox"
        ApprovedMailTextBox.Size = New System.Drawing.Size(129, 22)
        ApprovedMailTextBox.TabIndex = 32
        ApprovedMailLabel.Location = New System.Drawing.Point(17, 505)
        ApprovedMailLabel.Name = "ApprovedMailLabel"
        ApprovedMailLabel.Size = New System.Drawing.Size(86, 19)
        ApprovedMailLabel.TabIndex = 169
        ApprovedMailLabel.Text = "Approved Mail:"
        QueryLink3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        QueryLink3.BackColor = System.Drawing.Color.Transparent
        QueryLink3.DescriptionLabel = KryptonLabel19
        QueryLink3.DescriptionTextBox = Nothing
        QueryLink3.Filters = Nothing
        QueryLink3.LinkLabel = Nothing
        QueryLink3.LinkSourceCode = "MCD"
        QueryLink3.LinkTextBox = Me.RejectedMailTextBox
        QueryLink3.Location = New System.Drawing.Point(328, 531)
        QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        QueryLink3.MaximumSize = New System.Drawing.Size(22, 22)
        QueryLink3.MinimumSize = New System.Drawing.Size(20, 20)
        QueryLink3.Name = "QueryLink3"
        QueryLink3.Prompt = ""
        QueryLink3.Size = New System.Drawing.Size(22, 22)
        QueryLink3.TabIndex = 168
        KryptonLabel19.Location = New System.Drawing.Point(354, 534)
        KryptonLabel19.Name = "KryptonLabel19"
        KryptonLabel19.Size = New System.Drawing.Size(18, 19)
        KryptonLabel19.TabIndex = 166
        KryptonLabel19.Text = "..."
        RejectedMailTextBox.AllowDrag = False
        RejectedMailTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "RejectedMail", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        RejectedMailTextBox.Location = New System.Drawing.Point(192, 532)
        RejectedMailTextBox.Name = "RejectedMailTextBox"
        RejectedMailTextBox.Size = New System.Drawing.Size(129, 22)
        RejectedMailTextBox.TabIndex = 33
        RejectedMailLabel.Location = New System.Drawing.Point(17, 535)
        RejectedMailLabel.Name = "RejectedMailLabel"
        RejectedMailLabel.Size = New System.Drawing.Size(80, 19)
        RejectedMailLabel.TabIndex = 169
        RejectedMailLabel.Text = "Rejected Mail:"
        WDTNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Bottom
        WDTNavigator.Controls.Add(Me.navGeneral)
        WDTNavigator.Controls.Add(Me.navActions)
        WDTNavigator.Controls.Add(Me.navTiming)
        WDTNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        WDTNavigator.Location = New System.Drawing.Point(0, 0)
        WDTNavigator.Name = "WDTNavigator"
        WDTNavigator.SelectedIndex = 0
        WDTNavigator.Size = New System.Drawing.Size(100, 100)
        WDTNavigator.TabIndex = 0
        WDTNavigator.Text = "WDTNavigator"
        navGeneral.Controls.Add(Me.AssignedToDescLabel1)
        navGeneral.Controls.Add(Me.AssignedToLink)
        navGeneral.Controls.Add(Me.AssignedToLabel)
        navGeneral.Controls.Add(Me.AssignedToTextBox1)
        navGeneral.Controls.Add(Me.lnkIf6)
        navGeneral.Controls.Add(Me.WfStepLabel)
        navGeneral.Controls.Add(Me.DescriptnKryptonTextBox)
        navGeneral.Controls.Add(Me.txtIf1)
        navGeneral.Controls.Add(Me.txtIf2)
        navGeneral.Controls.Add(Me.txtIf3)
        navGeneral.Controls.Add(Me.RejectedMailLabel)
        navGeneral.Controls.Add(Me.txtIf4)
        navGeneral.Controls.Add(Me.ApprovedMailLabel)
        navGeneral.Controls.Add(Me.txtIf5)
        navGeneral.Controls.Add(Me.MailLabel)
        navGeneral.Controls.Add(Me.txtIf6)
        navGeneral.Controls.Add(Me.RejectedMailTextBox)
        navGeneral.Controls.Add(Me.txtIf7)
        navGeneral.Controls.Add(Me.ApprovedMailTextBox)
        navGeneral.Controls.Add(Me.txtIf8)
        navGeneral.Controls.Add(Me.MailProfileKryptonTextBox)
        navGeneral.Controls.Add(Me.txtIf9)
        navGeneral.Controls.Add(Me.IsEndingLabel)
        navGeneral.Controls.Add(Me.IfLabel)
        navGeneral.Controls.Add(Me.IsEndingKryptonCheckBox)
        navGeneral.Controls.Add(Me.ElseIfLabel1)
        navGeneral.Controls.Add(Me.IsStartingLabel)
        navGeneral.Controls.Add(Me.ElseIfLabel2)
        navGeneral.Controls.Add(Me.QueryLink3)
        navGeneral.Controls.Add(Me.ElseIfLabel3)
        navGeneral.Controls.Add(Me.IsStartingKryptonCheckBox)
        navGeneral.Controls.Add(Me.ElseIfLabel4)
        navGeneral.Controls.Add(Me.QueryLink2)
        navGeneral.Controls.Add(Me.ElseIfLabel5)
        navGeneral.Controls.Add(Me.ElseIfLabel6)
        navGeneral.Controls.Add(Me.KryptonLabel19)
        navGeneral.Controls.Add(Me.KryptonLabel16)
        navGeneral.Controls.Add(Me.ElseIfLabel7)
        navGeneral.Controls.Add(Me.QueryLink1)
        navGeneral.Controls.Add(Me.ElseIfLabel8)
        navGeneral.Controls.Add(Me.KryptonLabel4)
        navGeneral.Controls.Add(Me.txtGoTo1)
        navGeneral.Controls.Add(Me.lnkWLO)
        navGeneral.Controls.Add(Me.txtGoTo2)
        navGeneral.Controls.Add(Me.KryptonLabel3)
        navGeneral.Controls.Add(Me.txtGoTo3)
        navGeneral.Controls.Add(Me.lnkIf9)
        navGeneral.Controls.Add(Me.txtGoTo4)
        navGeneral.Controls.Add(Me.lnkIf8)
        navGeneral.Controls.Add(Me.txtGoTo5)
        navGeneral.Controls.Add(Me.lnkIf7)
        navGeneral.Controls.Add(Me.txtGoTo6)
        navGeneral.Controls.Add(Me.txtGoTo7)
        navGeneral.Controls.Add(Me.lnkIf5)
        navGeneral.Controls.Add(Me.txtGoTo8)
        navGeneral.Controls.Add(Me.lnkIf4)
        navGeneral.Controls.Add(Me.txtGoTo9)
        navGeneral.Controls.Add(Me.lnkIf3)
        navGeneral.Controls.Add(Me.GotoLabel1)
        navGeneral.Controls.Add(Me.lnkIf2)
        navGeneral.Controls.Add(Me.GotoLabel2)
        navGeneral.Controls.Add(Me.lnkIf1)
        navGeneral.Controls.Add(Me.GotoLabel3)
        navGeneral.Controls.Add(Me.KryptonLabel34)
        navGeneral.Controls.Add(Me.GotoLabel4)
        navGeneral.Controls.Add(Me.KryptonLabel30)
        navGeneral.Controls.Add(Me.GotoLabel5)
        navGeneral.Controls.Add(Me.KryptonLabel26)
        navGeneral.Controls.Add(Me.GotoLabel6)
        navGeneral.Controls.Add(Me.KryptonLabel22)
        navGeneral.Controls.Add(Me.GotoLabel7)
        navGeneral.Controls.Add(Me.KryptonLabel18)
        navGeneral.Controls.Add(Me.GotoLabel8)
        navGeneral.Controls.Add(Me.KryptonLabel14)
        navGeneral.Controls.Add(Me.GotoLabel9)
        navGeneral.Controls.Add(Me.KryptonLabel10)
        navGeneral.Controls.Add(Me.KryptonLabel7)
        navGeneral.Controls.Add(Me.KryptonLabel2)
        navGeneral.Controls.Add(Me.ProcessByKryptonTextBox)
        navGeneral.Controls.Add(Me.lnkGoto9)
        navGeneral.Controls.Add(Me.ProcessByLabel)
        navGeneral.Controls.Add(Me.lnkGoto8)
        navGeneral.Controls.Add(Me.labNotification)
        navGeneral.Controls.Add(Me.lbNextStep)
        navGeneral.Controls.Add(Me.lnkGoto7)
        navGeneral.Controls.Add(Me.lnkGoto6)
        navGeneral.Controls.Add(Me.lnkGoto5)
        navGeneral.Controls.Add(Me.key)
        navGeneral.Controls.Add(Me.lnkGoto4)
        navGeneral.Controls.Add(Me.KryptonLabel1)
        navGeneral.Controls.Add(Me.lnkGoto3)
        navGeneral.Controls.Add(Me.KryptonLabel6)
        navGeneral.Controls.Add(Me.lnkGoto2)
        navGeneral.Controls.Add(Me.KryptonLabel9)
        navGeneral.Controls.Add(Me.lnkGoto1)
        navGeneral.Controls.Add(Me.KryptonLabel13)
        navGeneral.Controls.Add(Me.KryptonLabel33)
        navGeneral.Controls.Add(Me.KryptonLabel17)
        navGeneral.Controls.Add(Me.KryptonLabel29)
        navGeneral.Controls.Add(Me.KryptonLabel21)
        navGeneral.Controls.Add(Me.KryptonLabel25)
        navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        navGeneral.Location = New System.Drawing.Point(0, 0)
        navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        navGeneral.Name = "navGeneral"
        navGeneral.Size = New System.Drawing.Size(881, 573)
        navGeneral.TabIndex = 0
        navGeneral.Text = "General"
        AssignedToDescLabel1.Location = New System.Drawing.Point(354, 96)
        AssignedToDescLabel1.Name = "AssignedToDescLabel1"
        AssignedToDescLabel1.Size = New System.Drawing.Size(18, 19)
        AssignedToDescLabel1.TabIndex = 166
        AssignedToDescLabel1.Text = "..."
        AssignedToLink.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        AssignedToLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        AssignedToLink.BackColor = System.Drawing.Color.Transparent
        AssignedToLink.DescriptionLabel = AssignedToDescLabel1
        AssignedToLink.DescriptionTextBox = Nothing
        AssignedToLink.Filters = Nothing
        AssignedToLink.LinkLabel = Nothing
        AssignedToLink.LinkSourceCode = "00"
        AssignedToLink.LinkTextBox = Me.AssignedToTextBox1
        AssignedToLink.Location = New System.Drawing.Point(326, 93)
        AssignedToLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        AssignedToLink.MaximumSize = New System.Drawing.Size(22, 22)
        AssignedToLink.MinimumSize = New System.Drawing.Size(20, 20)
        AssignedToLink.Name = "AssignedToLink"
        AssignedToLink.Prompt = ""
        AssignedToLink.Size = New System.Drawing.Size(22, 22)
        AssignedToLink.TabIndex = 168
        AssignedToTextBox1.AllowDrag = False
        AssignedToTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "AssignedTo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        AssignedToTextBox1.Location = New System.Drawing.Point(192, 93)
        AssignedToTextBox1.Name = "AssignedToTextBox1"
        AssignedToTextBox1.Size = New System.Drawing.Size(129, 22)
        AssignedToTextBox1.TabIndex = 6
        AssignedToLabel.Location = New System.Drawing.Point(21, 96)
        AssignedToLabel.Name = "AssignedToLabel"
        AssignedToLabel.Size = New System.Drawing.Size(65, 19)
        AssignedToLabel.TabIndex = 13
        AssignedToLabel.Text = "Assigned To"
        labNotification.CustomStyle = "stTitle"
        labNotification.Location = New System.Drawing.Point(22, 434)
        labNotification.Name = "lbNotification"
        labNotification.Size = New System.Drawing.Size(111, 27)
        labNotification.TabIndex = 13
        labNotification.Text = "Notification"
        navActions.Controls.Add(Me.RejectAction5Label)
        navActions.Controls.Add(Me.RejectAction5TextBox)
        navActions.Controls.Add(Me.RejectAction4Label)
        navActions.Controls.Add(Me.RejectAction4TextBox)
        navActions.Controls.Add(Me.RejectAction3Label)
        navActions.Controls.Add(Me.RejectAction3TextBox)
        navActions.Controls.Add(Me.RejectAction2Label)
        navActions.Controls.Add(Me.RejectAction2TextBox)
        navActions.Controls.Add(Me.RejectAction1Label)
        navActions.Controls.Add(Me.RejectAction1TextBox)
        navActions.Controls.Add(Me.Label10)
        navActions.Controls.Add(Me.Label9)
        navActions.Controls.Add(Me.Label8)
        navActions.Controls.Add(Me.Label7)
        navActions.Controls.Add(Me.Label6)
        navActions.Controls.Add(Me.QueryLink13)
        navActions.Controls.Add(Me.QueryLink12)
        navActions.Controls.Add(Me.QueryLink11)
        navActions.Controls.Add(Me.QueryLink10)
        navActions.Controls.Add(Me.QueryLink9)
        navActions.Controls.Add(Me.QueryLink8)
        navActions.Controls.Add(Me.QueryLink7)
        navActions.Controls.Add(Me.QueryLink6)
        navActions.Controls.Add(Me.QueryLink5)
        navActions.Controls.Add(Me.QueryLink4)
        navActions.Controls.Add(Me.Label5)
        navActions.Controls.Add(Me.Label4)
        navActions.Controls.Add(Me.Label3)
        navActions.Controls.Add(Me.Label2)
        navActions.Controls.Add(Me.Label1)
        navActions.Controls.Add(Me.ReleaseAction1TextBox)
        navActions.Controls.Add(Me.ReleaseAction1Label)
        navActions.Controls.Add(Me.ReleaseAction2TextBox)
        navActions.Controls.Add(Me.ReleaseAction2Label)
        navActions.Controls.Add(Me.ReleaseAction3TextBox)
        navActions.Controls.Add(Me.ReleaseAction3Label)
        navActions.Controls.Add(Me.ReleaseAction4TextBox)
        navActions.Controls.Add(Me.ReleaseAction4Label)
        navActions.Controls.Add(Me.ReleaseAction5TextBox)
        navActions.Controls.Add(Me.ReleaseAction5Label)
        navActions.Controls.Add(Me.EditableAreaKryptonTextBox)
        navActions.Controls.Add(Me.EditableAreaLabel)
        navActions.Controls.Add(Me.lnkEditableArea)
        navActions.Controls.Add(Me.NotesLabel)
        navActions.Controls.Add(Me.NotesKryptonTextBox)
        navActions.Controls.Add(Me.lnkActions)
        navActions.Controls.Add(Me.ActionsKryptonTextBox)
        navActions.Controls.Add(Me.FormActionsLabel)
        navActions.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        navActions.Location = New System.Drawing.Point(0, 0)
        navActions.Name = "navActions"
        navActions.Size = New System.Drawing.Size(881, 573)
        navActions.TabIndex = 1
        navActions.Text = "Actions"
        QueryLink8.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        QueryLink8.BackColor = System.Drawing.Color.Transparent
        QueryLink8.DescriptionLabel = Label5
        QueryLink8.DescriptionTextBox = Nothing
        QueryLink8.Filters = Nothing
        QueryLink8.LinkLabel = Nothing
        QueryLink8.LinkSourceCode = "00"
        QueryLink8.LinkTextBox = Me.ReleaseAction5TextBox
        QueryLink8.Location = New System.Drawing.Point(296, 246)
        QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        QueryLink8.MaximumSize = New System.Drawing.Size(22, 22)
        QueryLink8.MinimumSize = New System.Drawing.Size(20, 20)
        QueryLink8.Name = "QueryLink8"
        QueryLink8.Prompt = ""
        QueryLink8.Size = New System.Drawing.Size(22, 22)
        QueryLink8.TabIndex = 168
        Label5.Location = New System.Drawing.Point(322, 244)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(357, 23)
        Label5.TabIndex = 166
        Label5.Text = "..."
        ReleaseAction5TextBox.AllowDrag = False
        ReleaseAction5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "ReleaseAction5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        ReleaseAction5TextBox.Location = New System.Drawing.Point(189, 242)
        ReleaseAction5TextBox.Name = "ReleaseAction5TextBox"
        ReleaseAction5TextBox.Size = New System.Drawing.Size(100, 22)
        ReleaseAction5TextBox.TabIndex = 7
        QueryLink7.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        QueryLink7.BackColor = System.Drawing.Color.Transparent
        QueryLink7.DescriptionLabel = Label4
        QueryLink7.DescriptionTextBox = Nothing
        QueryLink7.Filters = Nothing
        QueryLink7.LinkLabel = Nothing
        QueryLink7.LinkSourceCode = "00"
        QueryLink7.LinkTextBox = Me.ReleaseAction4TextBox
        QueryLink7.Location = New System.Drawing.Point(296, 219)
        QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        QueryLink7.MaximumSize = New System.Drawing.Size(22, 22)
        QueryLink7.MinimumSize = New System.Drawing.Size(20, 20)
        QueryLink7.Name = "QueryLink7"
        QueryLink7.Prompt = ""
        QueryLink7.Size = New System.Drawing.Size(22, 22)
        QueryLink7.TabIndex = 168
        Label4.Location = New System.Drawing.Point(322, 219)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(357, 23)
        Label4.TabIndex = 166
        Label4.Text = "..."
        ReleaseAction4TextBox.AllowDrag = False
        ReleaseAction4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", WDTBindingSource, "ReleaseAction4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        ReleaseAction4TextBox.Location = New System.Drawing.Point(189, 216)
        ReleaseAction4TextBox.Name = "ReleaseAction4TextBox"
        ReleaseAction4TextBox.Size = New System.Drawing.Size(100, 22)
        ReleaseAction4TextBox.TabIndex = 6
        QueryLink6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        QueryLink6.BackColor = System.Drawing.Color.Transparent
        QueryLink6.DescriptionLabel = Label3
        QueryLink6.DescriptionTextBox = Nothing
        QueryLink6.Filters = Nothing
        QueryLink6.LinkLabel = Nothing
        QueryLink6.LinkSourceCode = "00"
        QueryLink6.LinkTextBox = Me.ReleaseAction3TextBox
        QueryLink6.Location = New System.Drawing.Point(296, 191)
        QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        QueryLink6.MaximumSize = New System.Drawing.Size(22, 22)
        QueryLink6.MinimumSize = New System.Drawing.Size(20, 20)
        QueryLink6.Name = "QueryLink6"
        QueryLink6.Prompt = ""
    End Sub

End Class
End Namespace
