Namespace PCM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WBIUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.WbsCodeLabel = New Gizmox.WebGUI.Forms.Label
        Me.WbsIdLabel = New Gizmox.WebGUI.Forms.Label
        Me.WbsStatusLabel = New Gizmox.WebGUI.Forms.Label
        Me.UpdatedLabel = New Gizmox.WebGUI.Forms.Label
        Me.RespManagerLabel = New Gizmox.WebGUI.Forms.Label
        Me.IsBdgItemLabel = New Gizmox.WebGUI.Forms.Label
        Me.StartDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.FinishDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label
        Me.AnalW0Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW1Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW2Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW3Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW4Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW5Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW6Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW7Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW8Label = New Gizmox.WebGUI.Forms.Label
        Me.AnalW9Label = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel17 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel16 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label
        Me.WbsCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WBIBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.WbsIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WbsNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WbsStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.UpdatedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.RespManagerKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IsBdgItemKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox
        Me.StartDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.FinishDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AnalW9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel
        Me.CalendarLink1 = New velvatix.UI.CalendarLink
        Me.CalendarLink2 = New velvatix.UI.CalendarLink
        Me.QueryLink11 = New velvatix.UI.QueryLink
        Me.QueryLink10 = New velvatix.UI.QueryLink
        Me.QueryLink9 = New velvatix.UI.QueryLink
        Me.QueryLink8 = New velvatix.UI.QueryLink
        Me.QueryLink7 = New velvatix.UI.QueryLink
        Me.QueryLink6 = New velvatix.UI.QueryLink
        Me.QueryLink5 = New velvatix.UI.QueryLink
        Me.QueryLink4 = New velvatix.UI.QueryLink
        Me.QueryLink3 = New velvatix.UI.QueryLink
        Me.QueryLink2 = New velvatix.UI.QueryLink
        Me.lnkEmpl = New velvatix.UI.QueryLink
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.lnkWBSStatus = New velvatix.UI.QueryLink
        Me.lbAnalysis = New Gizmox.WebGUI.Forms.Label
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.AnalysisPanel = New Gizmox.WebGUI.Forms.Panel
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WBIBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly2.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.AnalysisPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.AnalysisPanel)
        Me.WP.Controls.Add(Me.lbAnalysis)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.lnkWBSStatus)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.lnkEmpl)
        Me.WP.Controls.Add(Me.KryptonLabel13)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.DagLabel)
        Me.WP.Controls.Add(Me.DagKryptonTextBox)
        Me.WP.Controls.Add(Me.FinishDateLabel)
        Me.WP.Controls.Add(Me.FinishDateKryptonTextBox)
        Me.WP.Controls.Add(Me.StartDateLabel)
        Me.WP.Controls.Add(Me.StartDateKryptonTextBox)
        Me.WP.Controls.Add(Me.IsBdgItemLabel)
        Me.WP.Controls.Add(Me.IsBdgItemKryptonCheckBox)
        Me.WP.Controls.Add(Me.RespManagerLabel)
        Me.WP.Controls.Add(Me.RespManagerKryptonTextBox)
        Me.WP.Controls.Add(Me.WbsStatusLabel)
        Me.WP.Controls.Add(Me.WbsStatusKryptonTextBox)
        Me.WP.Controls.Add(Me.WbsNameKryptonTextBox)
        Me.WP.Controls.Add(Me.WbsIdLabel)
        Me.WP.Controls.Add(Me.WbsCodeLabel)
        Me.WP.Controls.Add(Me.WbsCodeKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(952, 535)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(954, 612)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'WbsCodeLabel
        '
        Me.WbsCodeLabel.AutoSize = True
        Me.WbsCodeLabel.Location = New System.Drawing.Point(29, 77)
        Me.WbsCodeLabel.Name = "WbsCodeLabel"
        Me.WbsCodeLabel.Size = New System.Drawing.Size(82, 20)
        Me.WbsCodeLabel.TabIndex = 0
        Me.WbsCodeLabel.Text = "Wbs Code:"
        '
        'WbsIdLabel
        '
        Me.WbsIdLabel.AutoSize = True
        Me.WbsIdLabel.Location = New System.Drawing.Point(30, 26)
        Me.WbsIdLabel.Name = "WbsIdLabel"
        Me.WbsIdLabel.Size = New System.Drawing.Size(60, 20)
        Me.WbsIdLabel.TabIndex = 2
        Me.WbsIdLabel.Text = "Wbs Id:"
        '
        'WbsStatusLabel
        '
        Me.WbsStatusLabel.AutoSize = True
        Me.WbsStatusLabel.Location = New System.Drawing.Point(29, 130)
        Me.WbsStatusLabel.Name = "WbsStatusLabel"
        Me.WbsStatusLabel.Size = New System.Drawing.Size(89, 20)
        Me.WbsStatusLabel.TabIndex = 5
        Me.WbsStatusLabel.Text = "Wbs Status:"
        '
        'UpdatedLabel
        '
        Me.UpdatedLabel.Location = New System.Drawing.Point(3, 18)
        Me.UpdatedLabel.Name = "UpdatedLabel"
        Me.UpdatedLabel.Size = New System.Drawing.Size(70, 20)
        Me.UpdatedLabel.TabIndex = 7
        Me.UpdatedLabel.Text = "Updated:"
        '
        'RespManagerLabel
        '
        Me.RespManagerLabel.AutoSize = True
        Me.RespManagerLabel.Location = New System.Drawing.Point(508, 248)
        Me.RespManagerLabel.Name = "RespManagerLabel"
        Me.RespManagerLabel.Size = New System.Drawing.Size(110, 20)
        Me.RespManagerLabel.TabIndex = 9
        Me.RespManagerLabel.Text = "Resp Manager:"
        '
        'IsBdgItemLabel
        '
        Me.IsBdgItemLabel.AutoSize = True
        Me.IsBdgItemLabel.Location = New System.Drawing.Point(508, 124)
        Me.IsBdgItemLabel.Name = "IsBdgItemLabel"
        Me.IsBdgItemLabel.Size = New System.Drawing.Size(88, 20)
        Me.IsBdgItemLabel.TabIndex = 11
        Me.IsBdgItemLabel.Text = "Is Bdg Item:"
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Location = New System.Drawing.Point(29, 222)
        Me.StartDateLabel.Name = "StartDateLabel"
        Me.StartDateLabel.Size = New System.Drawing.Size(80, 20)
        Me.StartDateLabel.TabIndex = 13
        Me.StartDateLabel.Text = "Start Date:"
        '
        'FinishDateLabel
        '
        Me.FinishDateLabel.AutoSize = True
        Me.FinishDateLabel.Location = New System.Drawing.Point(508, 216)
        Me.FinishDateLabel.Name = "FinishDateLabel"
        Me.FinishDateLabel.Size = New System.Drawing.Size(88, 20)
        Me.FinishDateLabel.TabIndex = 15
        Me.FinishDateLabel.Text = "Finish Date:"
        '
        'DagLabel
        '
        Me.DagLabel.AutoSize = True
        Me.DagLabel.Location = New System.Drawing.Point(29, 245)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(42, 20)
        Me.DagLabel.TabIndex = 17
        Me.DagLabel.Text = "Dag:"
        '
        'AnalW0Label
        '
        Me.AnalW0Label.AutoSize = True
        Me.AnalW0Label.Location = New System.Drawing.Point(19, 9)
        Me.AnalW0Label.Name = "AnalW0Label"
        Me.AnalW0Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW0Label.TabIndex = 19
        Me.AnalW0Label.Text = "Anal W0:"
        '
        'AnalW1Label
        '
        Me.AnalW1Label.AutoSize = True
        Me.AnalW1Label.Location = New System.Drawing.Point(19, 40)
        Me.AnalW1Label.Name = "AnalW1Label"
        Me.AnalW1Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW1Label.TabIndex = 21
        Me.AnalW1Label.Text = "Anal W1:"
        '
        'AnalW2Label
        '
        Me.AnalW2Label.AutoSize = True
        Me.AnalW2Label.Location = New System.Drawing.Point(19, 71)
        Me.AnalW2Label.Name = "AnalW2Label"
        Me.AnalW2Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW2Label.TabIndex = 23
        Me.AnalW2Label.Text = "Anal W2:"
        '
        'AnalW3Label
        '
        Me.AnalW3Label.AutoSize = True
        Me.AnalW3Label.Location = New System.Drawing.Point(19, 102)
        Me.AnalW3Label.Name = "AnalW3Label"
        Me.AnalW3Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW3Label.TabIndex = 25
        Me.AnalW3Label.Text = "Anal W3:"
        '
        'AnalW4Label
        '
        Me.AnalW4Label.AutoSize = True
        Me.AnalW4Label.Location = New System.Drawing.Point(19, 133)
        Me.AnalW4Label.Name = "AnalW4Label"
        Me.AnalW4Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW4Label.TabIndex = 27
        Me.AnalW4Label.Text = "Anal W4:"
        '
        'AnalW5Label
        '
        Me.AnalW5Label.AutoSize = True
        Me.AnalW5Label.Location = New System.Drawing.Point(498, 9)
        Me.AnalW5Label.Name = "AnalW5Label"
        Me.AnalW5Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW5Label.TabIndex = 29
        Me.AnalW5Label.Text = "Anal W5:"
        '
        'AnalW6Label
        '
        Me.AnalW6Label.AutoSize = True
        Me.AnalW6Label.Location = New System.Drawing.Point(498, 40)
        Me.AnalW6Label.Name = "AnalW6Label"
        Me.AnalW6Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW6Label.TabIndex = 31
        Me.AnalW6Label.Text = "Anal W6:"
        '
        'AnalW7Label
        '
        Me.AnalW7Label.AutoSize = True
        Me.AnalW7Label.Location = New System.Drawing.Point(498, 71)
        Me.AnalW7Label.Name = "AnalW7Label"
        Me.AnalW7Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW7Label.TabIndex = 33
        Me.AnalW7Label.Text = "Anal W7:"
        '
        'AnalW8Label
        '
        Me.AnalW8Label.AutoSize = True
        Me.AnalW8Label.Location = New System.Drawing.Point(498, 102)
        Me.AnalW8Label.Name = "AnalW8Label"
        Me.AnalW8Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW8Label.TabIndex = 35
        Me.AnalW8Label.Text = "Anal W8:"
        '
        'AnalW9Label
        '
        Me.AnalW9Label.AutoSize = True
        Me.AnalW9Label.Location = New System.Drawing.Point(498, 133)
        Me.AnalW9Label.Name = "AnalW9Label"
        Me.AnalW9Label.Size = New System.Drawing.Size(70, 20)
        Me.AnalW9Label.TabIndex = 37
        Me.AnalW9Label.Text = "Anal W9:"
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(785, 136)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel17.TabIndex = 51
        Me.KryptonLabel17.Text = "..."
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(785, 105)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel16.TabIndex = 56
        Me.KryptonLabel16.Text = "..."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(785, 74)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel15.TabIndex = 55
        Me.KryptonLabel15.Text = "..."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(785, 43)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel14.TabIndex = 54
        Me.KryptonLabel14.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(785, 12)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 53
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(310, 136)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel11.TabIndex = 64
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(310, 105)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel10.TabIndex = 61
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(310, 74)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel9.TabIndex = 62
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(310, 43)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel8.TabIndex = 63
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(310, 12)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel5.TabIndex = 65
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(791, 251)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel13.TabIndex = 71
        Me.KryptonLabel13.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(317, 248)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 71
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(317, 127)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel2.TabIndex = 71
        Me.KryptonLabel2.Text = "..."
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(30, 156)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(152, 20)
        Me.SuspendLabel.TabIndex = 75
        Me.SuspendLabel.Text = "Suspend:"
        '
        'WbsCodeKryptonTextBox
        '
        Me.WbsCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "WbsCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WbsCodeKryptonTextBox.Location = New System.Drawing.Point(191, 71)
        Me.WbsCodeKryptonTextBox.Name = "WbsCodeKryptonTextBox"
        Me.WbsCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.WbsCodeKryptonTextBox.TabIndex = 1
        '
        'WBIBindingSource
        '
        Me.WBIBindingSource.DataSource = GetType(velvatix.BO.PCM.WBI)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.WBIBindingSource, True)
        '
        'WbsIdKryptonTextBox
        '
        Me.WbsIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "WbsId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WbsIdKryptonTextBox.Location = New System.Drawing.Point(10, 13)
        Me.WbsIdKryptonTextBox.Name = "WbsIdKryptonTextBox"
        Me.WbsIdKryptonTextBox.Size = New System.Drawing.Size(465, 23)
        Me.WbsIdKryptonTextBox.TabIndex = 0
        '
        'WbsNameKryptonTextBox
        '
        Me.WbsNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "WbsName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WbsNameKryptonTextBox.Location = New System.Drawing.Point(297, 71)
        Me.WbsNameKryptonTextBox.Name = "WbsNameKryptonTextBox"
        Me.WbsNameKryptonTextBox.Size = New System.Drawing.Size(631, 23)
        Me.WbsNameKryptonTextBox.TabIndex = 2
        '
        'WbsStatusKryptonTextBox
        '
        Me.WbsStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "WbsStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WbsStatusKryptonTextBox.Location = New System.Drawing.Point(191, 124)
        Me.WbsStatusKryptonTextBox.Name = "WbsStatusKryptonTextBox"
        Me.WbsStatusKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.WbsStatusKryptonTextBox.TabIndex = 3
        '
        'UpdatedKryptonTextBox
        '
        Me.UpdatedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "Updated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdatedKryptonTextBox.Location = New System.Drawing.Point(147, 15)
        Me.UpdatedKryptonTextBox.Name = "UpdatedKryptonTextBox"
        Me.UpdatedKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UpdatedKryptonTextBox.TabIndex = 8
        '
        'RespManagerKryptonTextBox
        '
        Me.RespManagerKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "RespManager", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RespManagerKryptonTextBox.Location = New System.Drawing.Point(665, 248)
        Me.RespManagerKryptonTextBox.Name = "RespManagerKryptonTextBox"
        Me.RespManagerKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.RespManagerKryptonTextBox.TabIndex = 9
        '
        'IsBdgItemKryptonCheckBox
        '
        Me.IsBdgItemKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.IsBdgItemKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.WBIBindingSource, "IsBdgItem", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IsBdgItemKryptonCheckBox.Location = New System.Drawing.Point(665, 124)
        Me.IsBdgItemKryptonCheckBox.Name = "IsBdgItemKryptonCheckBox"
        Me.IsBdgItemKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.IsBdgItemKryptonCheckBox.TabIndex = 4
        Me.IsBdgItemKryptonCheckBox.Text = "_"
        '
        'StartDateKryptonTextBox
        '
        Me.StartDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "StartDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StartDateKryptonTextBox.Location = New System.Drawing.Point(191, 216)
        Me.StartDateKryptonTextBox.Name = "StartDateKryptonTextBox"
        Me.StartDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StartDateKryptonTextBox.TabIndex = 6
        Me.StartDateKryptonTextBox.Tag = ""
        '
        'FinishDateKryptonTextBox
        '
        Me.FinishDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "FinishDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FinishDateKryptonTextBox.Location = New System.Drawing.Point(665, 216)
        Me.FinishDateKryptonTextBox.Name = "FinishDateKryptonTextBox"
        Me.FinishDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.FinishDateKryptonTextBox.TabIndex = 7
        Me.FinishDateKryptonTextBox.Tag = ""
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(191, 245)
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DagKryptonTextBox.TabIndex = 8
        '
        'AnalW0KryptonTextBox
        '
        Me.AnalW0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW0KryptonTextBox.Location = New System.Drawing.Point(181, 9)
        Me.AnalW0KryptonTextBox.Name = "AnalW0KryptonTextBox"
        Me.AnalW0KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW0KryptonTextBox.TabIndex = 0
        '
        'AnalW1KryptonTextBox
        '
        Me.AnalW1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW1KryptonTextBox.Location = New System.Drawing.Point(181, 40)
        Me.AnalW1KryptonTextBox.Name = "AnalW1KryptonTextBox"
        Me.AnalW1KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW1KryptonTextBox.TabIndex = 1
        '
        'AnalW2KryptonTextBox
        '
        Me.AnalW2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW2KryptonTextBox.Location = New System.Drawing.Point(181, 71)
        Me.AnalW2KryptonTextBox.Name = "AnalW2KryptonTextBox"
        Me.AnalW2KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW2KryptonTextBox.TabIndex = 2
        '
        'AnalW3KryptonTextBox
        '
        Me.AnalW3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW3KryptonTextBox.Location = New System.Drawing.Point(181, 102)
        Me.AnalW3KryptonTextBox.Name = "AnalW3KryptonTextBox"
        Me.AnalW3KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW3KryptonTextBox.TabIndex = 3
        '
        'AnalW4KryptonTextBox
        '
        Me.AnalW4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW4KryptonTextBox.Location = New System.Drawing.Point(181, 133)
        Me.AnalW4KryptonTextBox.Name = "AnalW4KryptonTextBox"
        Me.AnalW4KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW4KryptonTextBox.TabIndex = 4
        '
        'AnalW5KryptonTextBox
        '
        Me.AnalW5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW5KryptonTextBox.Location = New System.Drawing.Point(655, 9)
        Me.AnalW5KryptonTextBox.Name = "AnalW5KryptonTextBox"
        Me.AnalW5KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW5KryptonTextBox.TabIndex = 5
        '
        'AnalW6KryptonTextBox
        '
        Me.AnalW6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW6KryptonTextBox.Location = New System.Drawing.Point(655, 40)
        Me.AnalW6KryptonTextBox.Name = "AnalW6KryptonTextBox"
        Me.AnalW6KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW6KryptonTextBox.TabIndex = 6
        '
        'AnalW7KryptonTextBox
        '
        Me.AnalW7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW7KryptonTextBox.Location = New System.Drawing.Point(655, 71)
        Me.AnalW7KryptonTextBox.Name = "AnalW7KryptonTextBox"
        Me.AnalW7KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW7KryptonTextBox.TabIndex = 7
        '
        'AnalW8KryptonTextBox
        '
        Me.AnalW8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW8KryptonTextBox.Location = New System.Drawing.Point(655, 102)
        Me.AnalW8KryptonTextBox.Name = "AnalW8KryptonTextBox"
        Me.AnalW8KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW8KryptonTextBox.TabIndex = 8
        '
        'AnalW9KryptonTextBox
        '
        Me.AnalW9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "AnalW9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalW9KryptonTextBox.Location = New System.Drawing.Point(655, 133)
        Me.AnalW9KryptonTextBox.Name = "AnalW9KryptonTextBox"
        Me.AnalW9KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalW9KryptonTextBox.TabIndex = 9
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.WbsIdKryptonTextBox)
        Me.readonly2.Location = New System.Drawing.Point(181, 13)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(494, 47)
        Me.readonly2.TabIndex = 0
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.UpdatedKryptonTextBox)
        Me.readonly1.Controls.Add(Me.UpdatedLabel)
        Me.readonly1.Location = New System.Drawing.Point(681, 8)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(266, 51)
        Me.readonly1.TabIndex = 40
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.StartDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(291, 216)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 50
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.FinishDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(765, 216)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 50
        Me.CalendarLink2.TabStop = False
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel17
        Me.QueryLink11.LinkLabel = Me.AnalW9Label
        Me.QueryLink11.LinkSourceCode = "W9"
        Me.QueryLink11.LinkTextBox = Me.AnalW9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(758, 133)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 52
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel16
        Me.QueryLink10.LinkLabel = Me.AnalW8Label
        Me.QueryLink10.LinkSourceCode = "W8"
        Me.QueryLink10.LinkTextBox = Me.AnalW8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(758, 102)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 57
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel15
        Me.QueryLink9.LinkLabel = Me.AnalW7Label
        Me.QueryLink9.LinkSourceCode = "W7"
        Me.QueryLink9.LinkTextBox = Me.AnalW7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(758, 71)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 59
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel14
        Me.QueryLink8.LinkLabel = Me.AnalW6Label
        Me.QueryLink8.LinkSourceCode = "W6"
        Me.QueryLink8.LinkTextBox = Me.AnalW6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(758, 40)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 60
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Me.AnalW5Label
        Me.QueryLink7.LinkSourceCode = "W5"
        Me.QueryLink7.LinkTextBox = Me.AnalW5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(758, 9)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 58
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink6.LinkLabel = Me.AnalW4Label
        Me.QueryLink6.LinkSourceCode = "W4"
        Me.QueryLink6.LinkTextBox = Me.AnalW4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(283, 133)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 66
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink5.LinkLabel = Me.AnalW3Label
        Me.QueryLink5.LinkSourceCode = "W3"
        Me.QueryLink5.LinkTextBox = Me.AnalW3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(283, 102)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 68
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink4.LinkLabel = Me.AnalW2Label
        Me.QueryLink4.LinkSourceCode = "W2"
        Me.QueryLink4.LinkTextBox = Me.AnalW2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(283, 71)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 69
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink3.LinkLabel = Me.AnalW1Label
        Me.QueryLink3.LinkSourceCode = "W1"
        Me.QueryLink3.LinkTextBox = Me.AnalW1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(283, 40)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 70
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Me.AnalW0Label
        Me.QueryLink2.LinkSourceCode = "W0"
        Me.QueryLink2.LinkTextBox = Me.AnalW0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(283, 9)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 67
        '
        'lnkEmpl
        '
        Me.lnkEmpl.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkEmpl.BackColor = System.Drawing.Color.Transparent
        Me.lnkEmpl.DescriptionLabel = Me.KryptonLabel13
        Me.lnkEmpl.LinkLabel = Nothing
        Me.lnkEmpl.LinkSourceCode = "00"
        Me.lnkEmpl.LinkTextBox = Me.RespManagerKryptonTextBox
        Me.lnkEmpl.Location = New System.Drawing.Point(767, 248)
        Me.lnkEmpl.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkEmpl.Name = "lnkEmpl"
        Me.lnkEmpl.Prompt = ""
        Me.lnkEmpl.Size = New System.Drawing.Size(27, 23)
        Me.lnkEmpl.TabIndex = 72
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(293, 245)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 72
        '
        'lnkWBSStatus
        '
        Me.lnkWBSStatus.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkWBSStatus.BackColor = System.Drawing.Color.Transparent
        Me.lnkWBSStatus.DescriptionLabel = Me.KryptonLabel2
        Me.lnkWBSStatus.LinkLabel = Nothing
        Me.lnkWBSStatus.LinkSourceCode = "00"
        Me.lnkWBSStatus.LinkTextBox = Me.WbsStatusKryptonTextBox
        Me.lnkWBSStatus.Location = New System.Drawing.Point(293, 124)
        Me.lnkWBSStatus.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkWBSStatus.Name = "lnkWBSStatus"
        Me.lnkWBSStatus.Prompt = ""
        Me.lnkWBSStatus.Size = New System.Drawing.Size(27, 23)
        Me.lnkWBSStatus.TabIndex = 72
        '
        'lbAnalysis
        '
        Me.lbAnalysis.AutoSize = True
        Me.lbAnalysis.CustomStyle = "stTitle"
        Me.lbAnalysis.Location = New System.Drawing.Point(29, 298)
        Me.lbAnalysis.Name = "lbAnalysis"
        Me.lbAnalysis.Size = New System.Drawing.Size(172, 30)
        Me.lbAnalysis.TabIndex = 73
        Me.lbAnalysis.Text = "Analysis Codes"
        '
        'AnalysisPanel
        '
        Me.AnalysisPanel.Controls.Add(Me.QueryLink6)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel11)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink5)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel10)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink4)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel9)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink3)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel8)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink2)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel5)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink10)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel16)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink9)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel15)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink8)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel14)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink7)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel12)
        Me.AnalysisPanel.Controls.Add(Me.QueryLink11)
        Me.AnalysisPanel.Controls.Add(Me.KryptonLabel17)
        Me.AnalysisPanel.Controls.Add(Me.AnalW9Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW9KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW8Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW8KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW7Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW7KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW6Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW6KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW5Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW5KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW4Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW4KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW3Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW3KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW2Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW2KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW1Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW1KryptonTextBox)
        Me.AnalysisPanel.Controls.Add(Me.AnalW0Label)
        Me.AnalysisPanel.Controls.Add(Me.AnalW0KryptonTextBox)
        Me.AnalysisPanel.Location = New System.Drawing.Point(10, 334)
        Me.AnalysisPanel.Name = "AnalysisPanel"
        Me.AnalysisPanel.Size = New System.Drawing.Size(937, 201)
        Me.AnalysisPanel.TabIndex = 10
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(239, 156)
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(52, 23)
        Me.SuspendKryptonTextBox.TabIndex = 5
        '
        'WBIUI
        '
        Me.Size = New System.Drawing.Size(954, 612)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WBIBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly2.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.AnalysisPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WbsCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WBIBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents IsBdgItemKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents RespManagerKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UpdatedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WbsStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WbsNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WbsIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalW0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FinishDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StartDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents lnkEmpl As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents lnkWBSStatus As velvatix.UI.QueryLink
    Friend WithEvents lbAnalysis As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents AnalysisPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalW9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdatedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FinishDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StartDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IsBdgItemLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RespManagerLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WbsStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WbsIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WbsCodeLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
