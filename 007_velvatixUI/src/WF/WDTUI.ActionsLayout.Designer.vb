Namespace WF
Partial Public Class WDTUI
    Inherits velvatix.UI.UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'QueryLink6
        '
        Me.QueryLink6.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink6.TabIndex = 168
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(322, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(357, 23)
        Me.Label3.TabIndex = 166
        Me.Label3.Text = "..."
        '
        'ReleaseAction3TextBox
        '
        Me.ReleaseAction3TextBox.AllowDrag = False
        Me.ReleaseAction3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseAction3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseAction3TextBox.Location = New System.Drawing.Point(189, 189)
        Me.ReleaseAction3TextBox.Name = "ReleaseAction3TextBox"
        Me.ReleaseAction3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseAction3TextBox.TabIndex = 5
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.Label2
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.Filters = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.ReleaseAction2TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(296, 163)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink5.TabIndex = 168
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(322, 166)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(357, 23)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "..."
        '
        'ReleaseAction2TextBox
        '
        Me.ReleaseAction2TextBox.AllowDrag = False
        Me.ReleaseAction2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseAction2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseAction2TextBox.Location = New System.Drawing.Point(189, 162)
        Me.ReleaseAction2TextBox.Name = "ReleaseAction2TextBox"
        Me.ReleaseAction2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseAction2TextBox.TabIndex = 4
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.Label1
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.Filters = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "00"
        Me.QueryLink4.LinkTextBox = Me.ReleaseAction1TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(296, 135)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink4.TabIndex = 168
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(322, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(357, 23)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "..."
        '
        'ReleaseAction1TextBox
        '
        Me.ReleaseAction1TextBox.AllowDrag = False
        Me.ReleaseAction1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseAction1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseAction1TextBox.Location = New System.Drawing.Point(189, 135)
        Me.ReleaseAction1TextBox.Name = "ReleaseAction1TextBox"
        Me.ReleaseAction1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseAction1TextBox.TabIndex = 3
        '
        'ReleaseAction1Label
        '
        Me.ReleaseAction1Label.Location = New System.Drawing.Point(13, 135)
        Me.ReleaseAction1Label.Name = "ReleaseAction1Label"
        Me.ReleaseAction1Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseAction1Label.TabIndex = 171
        Me.ReleaseAction1Label.Text = "ReleaseAction1"
        '
        'ReleaseAction2Label
        '
        Me.ReleaseAction2Label.Location = New System.Drawing.Point(13, 163)
        Me.ReleaseAction2Label.Name = "ReleaseAction2Label"
        Me.ReleaseAction2Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseAction2Label.TabIndex = 173
        Me.ReleaseAction2Label.Text = "Release Action2:"
        '
        'ReleaseAction3Label
        '
        Me.ReleaseAction3Label.Location = New System.Drawing.Point(13, 191)
        Me.ReleaseAction3Label.Name = "ReleaseAction3Label"
        Me.ReleaseAction3Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseAction3Label.TabIndex = 174
        Me.ReleaseAction3Label.Text = "Release Action3:"
        '
        'ReleaseAction4Label
        '
        Me.ReleaseAction4Label.Location = New System.Drawing.Point(13, 219)
        Me.ReleaseAction4Label.Name = "ReleaseAction4Label"
        Me.ReleaseAction4Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseAction4Label.TabIndex = 175
        Me.ReleaseAction4Label.Text = "Release Action4:"
        '
        'ReleaseAction5Label
        '
        Me.ReleaseAction5Label.Location = New System.Drawing.Point(13, 246)
        Me.ReleaseAction5Label.Name = "ReleaseAction5Label"
        Me.ReleaseAction5Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseAction5Label.TabIndex = 176
        Me.ReleaseAction5Label.Text = "Release Action5:"
        '
        'EditableAreaKryptonTextBox
        '
        Me.EditableAreaKryptonTextBox.AllowDrag = False
        Me.EditableAreaKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "EditableArea", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EditableAreaKryptonTextBox.Location = New System.Drawing.Point(189, 42)
        Me.EditableAreaKryptonTextBox.Name = "EditableAreaKryptonTextBox"
        Me.EditableAreaKryptonTextBox.Size = New System.Drawing.Size(636, 22)
        Me.EditableAreaKryptonTextBox.TabIndex = 1
        '
        'EditableAreaLabel
        '
        Me.EditableAreaLabel.Location = New System.Drawing.Point(14, 45)
        Me.EditableAreaLabel.Name = "EditableAreaLabel"
        Me.EditableAreaLabel.Size = New System.Drawing.Size(79, 19)
        Me.EditableAreaLabel.TabIndex = 182
        Me.EditableAreaLabel.Text = "Editable Area:"
        '
        'lnkEditableArea
        '
        Me.lnkEditableArea.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkEditableArea.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkEditableArea.BackColor = System.Drawing.Color.Transparent
        Me.lnkEditableArea.DescriptionLabel = Nothing
        Me.lnkEditableArea.DescriptionTextBox = Nothing
        Me.lnkEditableArea.Filters = Nothing
        Me.lnkEditableArea.LinkLabel = Nothing
        Me.lnkEditableArea.LinkSourceCode = "00"
        Me.lnkEditableArea.LinkTextBox = Me.EditableAreaKryptonTextBox
        Me.lnkEditableArea.Location = New System.Drawing.Point(832, 42)
        Me.lnkEditableArea.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkEditableArea.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkEditableArea.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkEditableArea.Name = "lnkEditableArea"
        Me.lnkEditableArea.Prompt = ""
        Me.lnkEditableArea.Size = New System.Drawing.Size(22, 22)
        Me.lnkEditableArea.TabIndex = 184
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(14, 14)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 177
        Me.NotesLabel.Text = "Notes:"
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.AllowDrag = False
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(189, 14)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(636, 22)
        Me.NotesKryptonTextBox.TabIndex = 0
        '
        'lnkActions
        '
        Me.lnkActions.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkActions.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkActions.BackColor = System.Drawing.Color.Transparent
        Me.lnkActions.DescriptionLabel = Nothing
        Me.lnkActions.DescriptionTextBox = Nothing
        Me.lnkActions.Filters = Nothing
        Me.lnkActions.LinkLabel = Nothing
        Me.lnkActions.LinkSourceCode = "00"
        Me.lnkActions.LinkTextBox = Me.ActionsKryptonTextBox
        Me.lnkActions.Location = New System.Drawing.Point(832, 79)
        Me.lnkActions.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkActions.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkActions.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkActions.Name = "lnkActions"
        Me.lnkActions.Prompt = ""
        Me.lnkActions.Size = New System.Drawing.Size(22, 22)
        Me.lnkActions.TabIndex = 181
        '
        'ActionsKryptonTextBox
        '
        Me.ActionsKryptonTextBox.AllowDrag = False
        Me.ActionsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Actions", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ActionsKryptonTextBox.Location = New System.Drawing.Point(189, 80)
        Me.ActionsKryptonTextBox.Name = "ActionsKryptonTextBox"
        Me.ActionsKryptonTextBox.Size = New System.Drawing.Size(636, 22)
        Me.ActionsKryptonTextBox.TabIndex = 2
        '
        'FormActionsLabel
        '
        Me.FormActionsLabel.Location = New System.Drawing.Point(13, 83)
        Me.FormActionsLabel.Name = "FormActionsLabel"
        Me.FormActionsLabel.Size = New System.Drawing.Size(79, 19)
        Me.FormActionsLabel.TabIndex = 183
        Me.FormActionsLabel.Text = "Form Actions:"
        '
        'navTiming
        '
        Me.navTiming.Controls.Add(Me.lbDeadline)
        Me.navTiming.Controls.Add(Me.Message5KryptonTextBox)
        Me.navTiming.Controls.Add(Me.TimeOutKryptonTextBox)
        Me.navTiming.Controls.Add(Me.Message4KryptonTextBox)
        Me.navTiming.Controls.Add(Me.TimeOut1KryptonTextBox)
        Me.navTiming.Controls.Add(Me.Message3KryptonTextBox)
        Me.navTiming.Controls.Add(Me.TimeOut1Label)
        Me.navTiming.Controls.Add(Me.Message2KryptonTextBox)
        Me.navTiming.Controls.Add(Me.TimeOutLabel)
        Me.navTiming.Controls.Add(Me.ReleaseCondition5Label)
        Me.navTiming.Controls.Add(Me.TimeOut2KryptonTextBox)
        Me.navTiming.Controls.Add(Me.ReleaseCondition5KryptonTextBox)
        Me.navTiming.Controls.Add(Me.TimeOut2Label)
        Me.navTiming.Controls.Add(Me.ReleaseCondition4Label)
        Me.navTiming.Controls.Add(Me.TimeOut3KryptonTextBox)
        Me.navTiming.Controls.Add(Me.ReleaseCondition4KryptonTextBox)
        Me.navTiming.Controls.Add(Me.TimeOut3Label)
        Me.navTiming.Controls.Add(Me.ReleaseCondition3Label)
        Me.navTiming.Controls.Add(Me.TimeOut4KryptonTextBox)
        Me.navTiming.Controls.Add(Me.ReleaseCondition3KryptonTextBox)
        Me.navTiming.Controls.Add(Me.TimeOut4Label)
        Me.navTiming.Controls.Add(Me.ReleaseCondition2Label)
        Me.navTiming.Controls.Add(Me.ReleaseConditionLabel5)
        Me.navTiming.Controls.Add(Me.ReleaseCondition2KryptonTextBox)
        Me.navTiming.Controls.Add(Me.Message1KryptonTextBox)
        Me.navTiming.Controls.Add(Me.KryptonLabel5)
        Me.navTiming.Controls.Add(Me.ReleaseCondition1Label)
        Me.navTiming.Controls.Add(Me.KryptonLabel8)
        Me.navTiming.Controls.Add(Me.ReleaseCondition1KryptonTextBox)
        Me.navTiming.Controls.Add(Me.KryptonLabel11)
        Me.navTiming.Controls.Add(Me.KryptonLabel12)
        Me.navTiming.Controls.Add(Me.KryptonLabel15)
        Me.navTiming.Controls.Add(Me.lnkRC1)
        Me.navTiming.Controls.Add(Me.lnkRC2)
        Me.navTiming.Controls.Add(Me.lnkRC3)
        Me.navTiming.Controls.Add(Me.lnkRC4)
        Me.navTiming.Controls.Add(Me.lnkRC5)
        Me.navTiming.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navTiming.Location = New System.Drawing.Point(0, 0)
        Me.navTiming.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navTiming.Name = "navTiming"
        Me.navTiming.Size = New System.Drawing.Size(92, 74)
        Me.navTiming.TabIndex = 2
        Me.navTiming.Text = "Timing"
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.Label6
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.Filters = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "00"
        Me.QueryLink9.LinkTextBox = Me.RejectAction5TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(296, 397)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink9.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink9.TabIndex = 168
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(322, 395)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(357, 23)
        Me.Label6.TabIndex = 166
        Me.Label6.Text = "..."
        '
        'RejectAction5TextBox
        '
        Me.RejectAction5TextBox.AllowDrag = False
        Me.RejectAction5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "RejectAction5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RejectAction5TextBox.Location = New System.Drawing.Point(189, 393)
        Me.RejectAction5TextBox.Name = "RejectAction5TextBox"
        Me.RejectAction5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.RejectAction5TextBox.TabIndex = 7
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.Label7
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.Filters = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "00"
        Me.QueryLink10.LinkTextBox = Me.RejectAction4TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(296, 374)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink10.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink10.TabIndex = 168
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(322, 370)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(357, 23)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "..."
        '
        'RejectAction4TextBox
        '
        Me.RejectAction4TextBox.AllowDrag = False
        Me.RejectAction4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "RejectAction4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RejectAction4TextBox.Location = New System.Drawing.Point(189, 367)
        Me.RejectAction4TextBox.Name = "RejectAction4TextBox"
        Me.RejectAction4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.RejectAction4TextBox.TabIndex = 6
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.Label8
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.Filters = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "00"
        Me.QueryLink11.LinkTextBox = Me.RejectAction3TextBox
        Me.QueryLink11.Location = New System.Drawing.Point(296, 345)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink11.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink11.TabIndex = 168
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(322, 348)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(357, 23)
        Me.Label8.TabIndex = 166
        Me.Label8.Text = "..."
        '
        'RejectAction3TextBox
        '
        Me.RejectAction3TextBox.AllowDrag = False
        Me.RejectAction3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "RejectAction3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RejectAction3TextBox.Location = New System.Drawing.Point(189, 340)
        Me.RejectAction3TextBox.Name = "RejectAction3TextBox"
        Me.RejectAction3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.RejectAction3TextBox.TabIndex = 5
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Me.Label9
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.Filters = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "00"
        Me.QueryLink12.LinkTextBox = Me.RejectAction2TextBox
        Me.QueryLink12.Location = New System.Drawing.Point(296, 314)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink12.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink12.TabIndex = 168
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(322, 317)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(357, 23)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "..."
        '
        'RejectAction2TextBox
        '
        Me.RejectAction2TextBox.AllowDrag = False
        Me.RejectAction2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "RejectAction2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RejectAction2TextBox.Location = New System.Drawing.Point(189, 313)
        Me.RejectAction2TextBox.Name = "RejectAction2TextBox"
        Me.RejectAction2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.RejectAction2TextBox.TabIndex = 4
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Me.Label10
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.Filters = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "00"
        Me.QueryLink13.LinkTextBox = Me.RejectAction1TextBox
        Me.QueryLink13.Location = New System.Drawing.Point(296, 289)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink13.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink13.TabIndex = 168
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(322, 289)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(357, 23)
        Me.Label10.TabIndex = 166
        Me.Label10.Text = "..."
        '
        'RejectAction1TextBox
        '
        Me.RejectAction1TextBox.AllowDrag = False
        Me.RejectAction1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "RejectAction1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RejectAction1TextBox.Location = New System.Drawing.Point(189, 286)
        Me.RejectAction1TextBox.Name = "RejectAction1TextBox"
        Me.RejectAction1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.RejectAction1TextBox.TabIndex = 3
        '
        'RejectAction1Label
        '
        Me.RejectAction1Label.Location = New System.Drawing.Point(13, 286)
        Me.RejectAction1Label.Name = "RejectAction1Label"
        Me.RejectAction1Label.Size = New System.Drawing.Size(109, 19)
        Me.RejectAction1Label.TabIndex = 171
        Me.RejectAction1Label.Text = "RejectAction1"
        '
        'RejectAction2Label
        '
        Me.RejectAction2Label.Location = New System.Drawing.Point(13, 314)
        Me.RejectAction2Label.Name = "RejectAction2Label"
        Me.RejectAction2Label.Size = New System.Drawing.Size(109, 19)
        Me.RejectAction2Label.TabIndex = 173
        Me.RejectAction2Label.Text = "RejectAction2"
        '
        'RejectAction3Label
        '
        Me.RejectAction3Label.Location = New System.Drawing.Point(13, 342)
        Me.RejectAction3Label.Name = "RejectAction3Label"
        Me.RejectAction3Label.Size = New System.Drawing.Size(109, 19)
        Me.RejectAction3Label.TabIndex = 174
        Me.RejectAction3Label.Text = "RejectAction3"
        '
        'RejectAction4Label
        '
        Me.RejectAction4Label.Location = New System.Drawing.Point(13, 370)
        Me.RejectAction4Label.Name = "RejectAction4Label"
        Me.RejectAction4Label.Size = New System.Drawing.Size(109, 19)
        Me.RejectAction4Label.TabIndex = 175
        Me.RejectAction4Label.Text = "RejectAction4"
        '
        'RejectAction5Label
        '
        Me.RejectAction5Label.Location = New System.Drawing.Point(13, 397)
        Me.RejectAction5Label.Name = "RejectAction5Label"
        Me.RejectAction5Label.Size = New System.Drawing.Size(109, 19)
        Me.RejectAction5Label.TabIndex = 176
        Me.RejectAction5Label.Text = "RejectAction5"
        '
        'WDTUI
        '
        Me.Size = New System.Drawing.Size(889, 682)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WDTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        CType(Me.WDTNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WDTNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navActions.ResumeLayout(False)
        Me.navTiming.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
