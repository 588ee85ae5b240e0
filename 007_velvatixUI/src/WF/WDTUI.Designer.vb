Namespace WF
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WDTUI
    Inherits velvatix.UI.UIGenPart

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.ReleaseCondition1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseCondition2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseCondition3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseCondition4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseCondition5Label = New Gizmox.WebGUI.Forms.Label()
        Me.MailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WfStepLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IfLabel = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ProcessByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TimeOut1Label = New Gizmox.WebGUI.Forms.Label()
        Me.TimeOutLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TimeOut2Label = New Gizmox.WebGUI.Forms.Label()
        Me.TimeOut3Label = New Gizmox.WebGUI.Forms.Label()
        Me.TimeOut4Label = New Gizmox.WebGUI.Forms.Label()
        Me.lbNextStep = New Gizmox.WebGUI.Forms.Label()
        Me.lbDeadline = New Gizmox.WebGUI.Forms.Label()
        Me.IsStartingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IsEndingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.ElseIfLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.GotoLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.WfStepKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WDTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtIf1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ProcessByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TimeOut1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TimeOutKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TimeOut2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TimeOut3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TimeOut4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.lnkGoto1 = New velvatix.UI.QueryLink()
        Me.lnkIf1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkWLO = New velvatix.UI.QueryLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.IsStartingKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.IsEndingKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtIf2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf2 = New velvatix.UI.QueryLink()
        Me.txtIf3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf3 = New velvatix.UI.QueryLink()
        Me.txtIf4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf4 = New velvatix.UI.QueryLink()
        Me.txtIf5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel17 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel18 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf5 = New velvatix.UI.QueryLink()
        Me.txtIf6 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo6 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel21 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel22 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf6 = New velvatix.UI.QueryLink()
        Me.txtIf7 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo7 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel25 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel26 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf7 = New velvatix.UI.QueryLink()
        Me.txtIf8 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo8 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel29 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel30 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf8 = New velvatix.UI.QueryLink()
        Me.txtIf9 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtGoTo9 = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel33 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkGoto9 = New velvatix.UI.QueryLink()
        Me.KryptonLabel34 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkIf9 = New velvatix.UI.QueryLink()
        Me.MailProfileKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.ReleaseConditionLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseCondition1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Message1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReleaseCondition2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReleaseCondition3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReleaseCondition4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReleaseCondition5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Message2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Message3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Message4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Message5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkRC1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkRC2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkRC3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkRC4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkRC5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel16 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.ApprovedMailTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprovedMailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel19 = New Gizmox.WebGUI.Forms.Label()
        Me.RejectedMailTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RejectedMailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WDTNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.AssignedToDescLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.AssignedToLink = New velvatix.UI.QueryLink()
        Me.AssignedToTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssignedToLabel = New Gizmox.WebGUI.Forms.Label()
        Me.labNotification = New Gizmox.WebGUI.Forms.Label()
        Me.navActions = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReleaseAction1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ReleaseAction5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EditableAreaKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EditableAreaLabel = New Gizmox.WebGUI.Forms.Label()
        Me.lnkEditableArea = New velvatix.UI.QueryLink()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkActions = New velvatix.UI.QueryLink()
        Me.ActionsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FormActionsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.navTiming = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RejectAction1Label = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction2Label = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction3Label = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction4Label = New Gizmox.WebGUI.Forms.Label()
        Me.RejectAction5Label = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WDTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        CType(Me.WDTNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WDTNavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navActions.SuspendLayout()
        Me.navTiming.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.WDTNavigator)
        Me.WP.Size = New System.Drawing.Size(887, 600)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(889, 682)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ReleaseCondition1Label
        '
        Me.ReleaseCondition1Label.Location = New System.Drawing.Point(22, 162)
        Me.ReleaseCondition1Label.Name = "ReleaseCondition1Label"
        Me.ReleaseCondition1Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseCondition1Label.TabIndex = 171
        Me.ReleaseCondition1Label.Text = "Release Condition1:"
        '
        'ReleaseCondition2Label
        '
        Me.ReleaseCondition2Label.Location = New System.Drawing.Point(22, 190)
        Me.ReleaseCondition2Label.Name = "ReleaseCondition2Label"
        Me.ReleaseCondition2Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseCondition2Label.TabIndex = 173
        Me.ReleaseCondition2Label.Text = "Release Condition2:"
        '
        'ReleaseCondition3Label
        '
        Me.ReleaseCondition3Label.Location = New System.Drawing.Point(22, 218)
        Me.ReleaseCondition3Label.Name = "ReleaseCondition3Label"
        Me.ReleaseCondition3Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseCondition3Label.TabIndex = 174
        Me.ReleaseCondition3Label.Text = "Release Condition3:"
        '
        'ReleaseCondition4Label
        '
        Me.ReleaseCondition4Label.Location = New System.Drawing.Point(22, 246)
        Me.ReleaseCondition4Label.Name = "ReleaseCondition4Label"
        Me.ReleaseCondition4Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseCondition4Label.TabIndex = 175
        Me.ReleaseCondition4Label.Text = "Release Condition4:"
        '
        'ReleaseCondition5Label
        '
        Me.ReleaseCondition5Label.Location = New System.Drawing.Point(22, 273)
        Me.ReleaseCondition5Label.Name = "ReleaseCondition5Label"
        Me.ReleaseCondition5Label.Size = New System.Drawing.Size(109, 19)
        Me.ReleaseCondition5Label.TabIndex = 176
        Me.ReleaseCondition5Label.Text = "Release Condition5:"
        '
        'MailLabel
        '
        Me.MailLabel.Location = New System.Drawing.Point(17, 477)
        Me.MailLabel.Name = "MailLabel"
        Me.MailLabel.Size = New System.Drawing.Size(83, 19)
        Me.MailLabel.TabIndex = 169
        Me.MailLabel.Text = "Task Start Mail"
        '
        'WfStepLabel
        '
        Me.WfStepLabel.Location = New System.Drawing.Point(17, 15)
        Me.WfStepLabel.Name = "WfStepLabel"
        Me.WfStepLabel.Size = New System.Drawing.Size(52, 19)
        Me.WfStepLabel.TabIndex = 2
        Me.WfStepLabel.Text = "Wf Step:"
        '
        'IfLabel
        '
        Me.IfLabel.Location = New System.Drawing.Point(47, 169)
        Me.IfLabel.Name = "IfLabel"
        Me.IfLabel.Size = New System.Drawing.Size(17, 19)
        Me.IfLabel.TabIndex = 5
        Me.IfLabel.Text = "If"
        '
        'GotoLabel1
        '
        Me.GotoLabel1.Location = New System.Drawing.Point(491, 169)
        Me.GotoLabel1.Name = "GotoLabel1"
        Me.GotoLabel1.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel1.TabIndex = 7
        Me.GotoLabel1.Text = "Go to"
        '
        'ProcessByLabel
        '
        Me.ProcessByLabel.Location = New System.Drawing.Point(17, 68)
        Me.ProcessByLabel.Name = "ProcessByLabel"
        Me.ProcessByLabel.Size = New System.Drawing.Size(65, 19)
        Me.ProcessByLabel.TabIndex = 13
        Me.ProcessByLabel.Text = "Process By:"
        '
        'TimeOut1Label
        '
        Me.TimeOut1Label.Location = New System.Drawing.Point(26, 69)
        Me.TimeOut1Label.Name = "TimeOut1Label"
        Me.TimeOut1Label.Size = New System.Drawing.Size(100, 19)
        Me.TimeOut1Label.TabIndex = 15
        Me.TimeOut1Label.Text = "Time Out1:"
        '
        'TimeOutLabel
        '
        Me.TimeOutLabel.Location = New System.Drawing.Point(26, 41)
        Me.TimeOutLabel.Name = "TimeOutLabel"
        Me.TimeOutLabel.Size = New System.Drawing.Size(94, 19)
        Me.TimeOutLabel.TabIndex = 17
        Me.TimeOutLabel.Text = "Time Out:"
        '
        'TimeOut2Label
        '
        Me.TimeOut2Label.Location = New System.Drawing.Point(495, 41)
        Me.TimeOut2Label.Name = "TimeOut2Label"
        Me.TimeOut2Label.Size = New System.Drawing.Size(100, 19)
        Me.TimeOut2Label.TabIndex = 3
        Me.TimeOut2Label.Text = "Time Out2:"
        '
        'TimeOut3Label
        '
        Me.TimeOut3Label.Location = New System.Drawing.Point(495, 69)
        Me.TimeOut3Label.Name = "TimeOut3Label"
        Me.TimeOut3Label.Size = New System.Drawing.Size(100, 19)
        Me.TimeOut3Label.TabIndex = 4
        Me.TimeOut3Label.Text = "Time Out3:"
        '
        'TimeOut4Label
        '
        Me.TimeOut4Label.Location = New System.Drawing.Point(495, 97)
        Me.TimeOut4Label.Name = "TimeOut4Label"
        Me.TimeOut4Label.Size = New System.Drawing.Size(100, 19)
        Me.TimeOut4Label.TabIndex = 5
        Me.TimeOut4Label.Text = "Time Out4:"
        '
        'lbNextStep
        '
        Me.lbNextStep.CustomStyle = "stTitle"
        Me.lbNextStep.Location = New System.Drawing.Point(17, 134)
        Me.lbNextStep.Name = "lbNextStep"
        Me.lbNextStep.Size = New System.Drawing.Size(94, 27)
        Me.lbNextStep.TabIndex = 13
        Me.lbNextStep.Text = "Next Step"
        '
        'lbDeadline
        '
        Me.lbDeadline.CustomStyle = "stTitle"
        Me.lbDeadline.Location = New System.Drawing.Point(13, 8)
        Me.lbDeadline.Name = "lbDeadline"
        Me.lbDeadline.Size = New System.Drawing.Size(383, 27)
        Me.lbDeadline.TabIndex = 13
        Me.lbDeadline.Text = "Deadline"
        '
        'IsStartingLabel
        '
        Me.IsStartingLabel.Location = New System.Drawing.Point(17, 42)
        Me.IsStartingLabel.Name = "IsStartingLabel"
        Me.IsStartingLabel.Size = New System.Drawing.Size(63, 19)
        Me.IsStartingLabel.TabIndex = 168
        Me.IsStartingLabel.Text = "Is Starting:"
        '
        'IsEndingLabel
        '
        Me.IsEndingLabel.Location = New System.Drawing.Point(354, 44)
        Me.IsEndingLabel.Name = "IsEndingLabel"
        Me.IsEndingLabel.Size = New System.Drawing.Size(58, 19)
        Me.IsEndingLabel.TabIndex = 169
        Me.IsEndingLabel.Text = "Is Ending:"
        '
        'ElseIfLabel1
        '
        Me.ElseIfLabel1.Location = New System.Drawing.Point(47, 197)
        Me.ElseIfLabel1.Name = "ElseIfLabel1"
        Me.ElseIfLabel1.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel1.TabIndex = 5
        Me.ElseIfLabel1.Text = "Else if"
        '
        'GotoLabel2
        '
        Me.GotoLabel2.Location = New System.Drawing.Point(491, 197)
        Me.GotoLabel2.Name = "GotoLabel2"
        Me.GotoLabel2.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel2.TabIndex = 7
        Me.GotoLabel2.Text = "Go to"
        '
        'ElseIfLabel2
        '
        Me.ElseIfLabel2.Location = New System.Drawing.Point(47, 225)
        Me.ElseIfLabel2.Name = "ElseIfLabel2"
        Me.ElseIfLabel2.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel2.TabIndex = 5
        Me.ElseIfLabel2.Text = "Else if"
        '
        'GotoLabel3
        '
        Me.GotoLabel3.Location = New System.Drawing.Point(491, 225)
        Me.GotoLabel3.Name = "GotoLabel3"
        Me.GotoLabel3.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel3.TabIndex = 7
        Me.GotoLabel3.Text = "Go to"
        '
        'ElseIfLabel3
        '
        Me.ElseIfLabel3.Location = New System.Drawing.Point(47, 253)
        Me.ElseIfLabel3.Name = "ElseIfLabel3"
        Me.ElseIfLabel3.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel3.TabIndex = 5
        Me.ElseIfLabel3.Text = "Else if"
        '
        'GotoLabel4
        '
        Me.GotoLabel4.Location = New System.Drawing.Point(491, 253)
        Me.GotoLabel4.Name = "GotoLabel4"
        Me.GotoLabel4.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel4.TabIndex = 7
        Me.GotoLabel4.Text = "Go to"
        '
        'ElseIfLabel4
        '
        Me.ElseIfLabel4.Location = New System.Drawing.Point(47, 283)
        Me.ElseIfLabel4.Name = "ElseIfLabel4"
        Me.ElseIfLabel4.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel4.TabIndex = 5
        Me.ElseIfLabel4.Text = "Else if"
        '
        'GotoLabel5
        '
        Me.GotoLabel5.Location = New System.Drawing.Point(491, 283)
        Me.GotoLabel5.Name = "GotoLabel5"
        Me.GotoLabel5.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel5.TabIndex = 7
        Me.GotoLabel5.Text = "Go to"
        '
        'ElseIfLabel5
        '
        Me.ElseIfLabel5.Location = New System.Drawing.Point(47, 311)
        Me.ElseIfLabel5.Name = "ElseIfLabel5"
        Me.ElseIfLabel5.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel5.TabIndex = 5
        Me.ElseIfLabel5.Text = "Else if"
        '
        'GotoLabel6
        '
        Me.GotoLabel6.Location = New System.Drawing.Point(491, 311)
        Me.GotoLabel6.Name = "GotoLabel6"
        Me.GotoLabel6.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel6.TabIndex = 7
        Me.GotoLabel6.Text = "Go to"
        '
        'ElseIfLabel6
        '
        Me.ElseIfLabel6.Location = New System.Drawing.Point(47, 339)
        Me.ElseIfLabel6.Name = "ElseIfLabel6"
        Me.ElseIfLabel6.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel6.TabIndex = 5
        Me.ElseIfLabel6.Text = "Else if"
        '
        'GotoLabel7
        '
        Me.GotoLabel7.Location = New System.Drawing.Point(491, 339)
        Me.GotoLabel7.Name = "GotoLabel7"
        Me.GotoLabel7.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel7.TabIndex = 7
        Me.GotoLabel7.Text = "Go to"
        '
        'ElseIfLabel7
        '
        Me.ElseIfLabel7.Location = New System.Drawing.Point(47, 367)
        Me.ElseIfLabel7.Name = "ElseIfLabel7"
        Me.ElseIfLabel7.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel7.TabIndex = 5
        Me.ElseIfLabel7.Text = "Else if"
        '
        'GotoLabel8
        '
        Me.GotoLabel8.Location = New System.Drawing.Point(491, 367)
        Me.GotoLabel8.Name = "GotoLabel8"
        Me.GotoLabel8.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel8.TabIndex = 7
        Me.GotoLabel8.Text = "Go to"
        '
        'ElseIfLabel8
        '
        Me.ElseIfLabel8.Location = New System.Drawing.Point(47, 397)
        Me.ElseIfLabel8.Name = "ElseIfLabel8"
        Me.ElseIfLabel8.Size = New System.Drawing.Size(39, 19)
        Me.ElseIfLabel8.TabIndex = 5
        Me.ElseIfLabel8.Text = "Else if"
        '
        'GotoLabel9
        '
        Me.GotoLabel9.Location = New System.Drawing.Point(491, 395)
        Me.GotoLabel9.Name = "GotoLabel9"
        Me.GotoLabel9.Size = New System.Drawing.Size(38, 19)
        Me.GotoLabel9.TabIndex = 7
        Me.GotoLabel9.Text = "Go to"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(682, 172)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 166
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(256, 171)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel2.TabIndex = 166
        Me.KryptonLabel2.Text = "..."
        '
        'WfStepKryptonTextBox
        '
        Me.WfStepKryptonTextBox.AllowDrag = False
        Me.WfStepKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.WfStepKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "WfStep", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.WfStepKryptonTextBox.Location = New System.Drawing.Point(19, 7)
        Me.WfStepKryptonTextBox.MaxLength = 15
        Me.WfStepKryptonTextBox.Name = "WfStepKryptonTextBox"
        Me.WfStepKryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.WfStepKryptonTextBox.TabIndex = 1
        '
        'WDTBindingSource
        '
        Me.WDTBindingSource.DataSource = GetType(velvatix.BO.WF.WDT)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.WDTBindingSource, True)
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.AllowDrag = False
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(354, 12)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(474, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 2
        '
        'txtIf1
        '
        Me.txtIf1.AllowDrag = False
        Me.txtIf1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf1.Location = New System.Drawing.Point(120, 169)
        Me.txtIf1.Name = "txtIf1"
        Me.txtIf1.Size = New System.Drawing.Size(100, 22)
        Me.txtIf1.TabIndex = 10
        '
        'txtGoTo1
        '
        Me.txtGoTo1.AllowDrag = False
        Me.txtGoTo1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo1.Location = New System.Drawing.Point(546, 169)
        Me.txtGoTo1.Name = "txtGoTo1"
        Me.txtGoTo1.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo1.TabIndex = 11
        '
        'ProcessByKryptonTextBox
        '
        Me.ProcessByKryptonTextBox.AllowDrag = False
        Me.ProcessByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ProcessBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ProcessByKryptonTextBox.Location = New System.Drawing.Point(192, 65)
        Me.ProcessByKryptonTextBox.Name = "ProcessByKryptonTextBox"
        Me.ProcessByKryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.ProcessByKryptonTextBox.TabIndex = 5
        '
        'TimeOut1KryptonTextBox
        '
        Me.TimeOut1KryptonTextBox.AllowDrag = False
        Me.TimeOut1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "TimeOut1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TimeOut1KryptonTextBox.Location = New System.Drawing.Point(206, 69)
        Me.TimeOut1KryptonTextBox.Name = "TimeOut1KryptonTextBox"
        Me.TimeOut1KryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.TimeOut1KryptonTextBox.TabIndex = 2
        '
        'TimeOutKryptonTextBox
        '
        Me.TimeOutKryptonTextBox.AllowDrag = False
        Me.TimeOutKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "TimeOut", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TimeOutKryptonTextBox.Location = New System.Drawing.Point(206, 41)
        Me.TimeOutKryptonTextBox.Name = "TimeOutKryptonTextBox"
        Me.TimeOutKryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.TimeOutKryptonTextBox.TabIndex = 1
        '
        'TimeOut2KryptonTextBox
        '
        Me.TimeOut2KryptonTextBox.AllowDrag = False
        Me.TimeOut2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "TimeOut2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TimeOut2KryptonTextBox.Location = New System.Drawing.Point(675, 41)
        Me.TimeOut2KryptonTextBox.Name = "TimeOut2KryptonTextBox"
        Me.TimeOut2KryptonTextBox.Size = New System.Drawing.Size(55, 22)
        Me.TimeOut2KryptonTextBox.TabIndex = 6
        '
        'TimeOut3KryptonTextBox
        '
        Me.TimeOut3KryptonTextBox.AllowDrag = False
        Me.TimeOut3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "TimeOut3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TimeOut3KryptonTextBox.Location = New System.Drawing.Point(675, 69)
        Me.TimeOut3KryptonTextBox.Name = "TimeOut3KryptonTextBox"
        Me.TimeOut3KryptonTextBox.Size = New System.Drawing.Size(55, 22)
        Me.TimeOut3KryptonTextBox.TabIndex = 7
        '
        'TimeOut4KryptonTextBox
        '
        Me.TimeOut4KryptonTextBox.AllowDrag = False
        Me.TimeOut4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "TimeOut4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TimeOut4KryptonTextBox.Location = New System.Drawing.Point(675, 97)
        Me.TimeOut4KryptonTextBox.Name = "TimeOut4KryptonTextBox"
        Me.TimeOut4KryptonTextBox.Size = New System.Drawing.Size(55, 22)
        Me.TimeOut4KryptonTextBox.TabIndex = 8
        '
        'key
        '
        Me.key.BackColor = System.Drawing.Color.Transparent
        Me.key.Controls.Add(Me.WfStepKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(173, 5)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(175, 33)
        Me.key.TabIndex = 1
        '
        'lnkGoto1
        '
        Me.lnkGoto1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto1.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto1.DescriptionLabel = Me.KryptonLabel1
        Me.lnkGoto1.DescriptionTextBox = Nothing
        Me.lnkGoto1.Filters = Nothing
        Me.lnkGoto1.LinkLabel = Nothing
        Me.lnkGoto1.LinkSourceCode = "00"
        Me.lnkGoto1.LinkTextBox = Me.txtGoTo1
        Me.lnkGoto1.Location = New System.Drawing.Point(653, 169)
        Me.lnkGoto1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto1.Name = "lnkGoto1"
        Me.lnkGoto1.Prompt = ""
        Me.lnkGoto1.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto1.TabIndex = 168
        '
        'lnkIf1
        '
        Me.lnkIf1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf1.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf1.DescriptionLabel = Me.KryptonLabel2
        Me.lnkIf1.DescriptionTextBox = Nothing
        Me.lnkIf1.Filters = Nothing
        Me.lnkIf1.LinkLabel = Nothing
        Me.lnkIf1.LinkSourceCode = "WDE"
        Me.lnkIf1.LinkTextBox = Me.txtIf1
        Me.lnkIf1.Location = New System.Drawing.Point(227, 169)
        Me.lnkIf1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf1.Name = "lnkIf1"
        Me.lnkIf1.Prompt = ""
        Me.lnkIf1.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf1.TabIndex = 168
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(354, 68)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 166
        Me.KryptonLabel3.Text = "..."
        '
        'lnkWLO
        '
        Me.lnkWLO.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkWLO.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkWLO.BackColor = System.Drawing.Color.Transparent
        Me.lnkWLO.DescriptionLabel = Me.KryptonLabel3
        Me.lnkWLO.DescriptionTextBox = Nothing
        Me.lnkWLO.Filters = Nothing
        Me.lnkWLO.LinkLabel = Nothing
        Me.lnkWLO.LinkSourceCode = "WLO"
        Me.lnkWLO.LinkTextBox = Me.ProcessByKryptonTextBox
        Me.lnkWLO.Location = New System.Drawing.Point(328, 66)
        Me.lnkWLO.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkWLO.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkWLO.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkWLO.Name = "lnkWLO"
        Me.lnkWLO.Prompt = ""
        Me.lnkWLO.Size = New System.Drawing.Size(22, 22)
        Me.lnkWLO.TabIndex = 168
        '
        'IsStartingKryptonCheckBox
        '
        Me.IsStartingKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.WDTBindingSource, "IsStarting", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IsStartingKryptonCheckBox.Location = New System.Drawing.Point(192, 44)
        Me.IsStartingKryptonCheckBox.Name = "IsStartingKryptonCheckBox"
        Me.IsStartingKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.IsStartingKryptonCheckBox.TabIndex = 3
        Me.IsStartingKryptonCheckBox.Text = "_"
        '
        'IsEndingKryptonCheckBox
        '
        Me.IsEndingKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.WDTBindingSource, "IsEnding", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IsEndingKryptonCheckBox.Location = New System.Drawing.Point(508, 44)
        Me.IsEndingKryptonCheckBox.Name = "IsEndingKryptonCheckBox"
        Me.IsEndingKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.IsEndingKryptonCheckBox.TabIndex = 4
        Me.IsEndingKryptonCheckBox.Text = "_"
        '
        'txtIf2
        '
        Me.txtIf2.AllowDrag = False
        Me.txtIf2.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf2.Location = New System.Drawing.Point(120, 197)
        Me.txtIf2.Name = "txtIf2"
        Me.txtIf2.Size = New System.Drawing.Size(100, 22)
        Me.txtIf2.TabIndex = 12
        '
        'txtGoTo2
        '
        Me.txtGoTo2.AllowDrag = False
        Me.txtGoTo2.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo2.Location = New System.Drawing.Point(546, 197)
        Me.txtGoTo2.Name = "txtGoTo2"
        Me.txtGoTo2.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo2.TabIndex = 13
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(682, 200)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 166
        Me.KryptonLabel6.Text = "..."
        '
        'lnkGoto2
        '
        Me.lnkGoto2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()

    End Sub

End Class
End Namespace
