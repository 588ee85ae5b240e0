Namespace CSM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOTPUI
           Inherits UIGenPart

    'Component 覆写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.WOTPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.WoTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.WoDueDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.WoDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WoDueTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WoTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.WOTLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.ReferenceNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EQLink = New velvatix.UI.QueryLink()
        Me.EquCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.ClientIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.ContactIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ARLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ReceivedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WorNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RemedyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ProblemKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SerialNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EquDescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ClientNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.NcWo9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.NcWo4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.NcWo8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.NcWo3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.NcWo7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.NcWo2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.NcWo6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.NcWo1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.labA0 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.NcWo5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T0Link = New velvatix.UI.QueryLink()
        Me.NcWo0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Dim WoDueDateLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim WoDateLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim ReferenceNoLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim ReceivedByLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim WorNotesLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim RemedyLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim ProblemLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim SerialNoLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim PartNoLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim EquCodeLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim ContactIdLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim ClientIdLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo9Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo4Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo8Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo3Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo7Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo2Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo6Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo1Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo5Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcWo0Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim WoTypeLabel12 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        CType(Me.WOTPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.AutoSize = False
        Me.WP.Controls.Add(WoTypeLabel12)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.labA0)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.T0Link)
        Me.WP.Controls.Add(NcWo9Label)
        Me.WP.Controls.Add(Me.NcWo9KryptonTextBox)
        Me.WP.Controls.Add(NcWo8Label)
        Me.WP.Controls.Add(Me.NcWo8KryptonTextBox)
        Me.WP.Controls.Add(NcWo7Label)
        Me.WP.Controls.Add(Me.NcWo7KryptonTextBox)
        Me.WP.Controls.Add(NcWo6Label)
        Me.WP.Controls.Add(Me.NcWo6KryptonTextBox)
        Me.WP.Controls.Add(NcWo5Label)
        Me.WP.Controls.Add(Me.NcWo5KryptonTextBox)
        Me.WP.Controls.Add(NcWo4Label)
        Me.WP.Controls.Add(Me.NcWo4KryptonTextBox)
        Me.WP.Controls.Add(NcWo3Label)
        Me.WP.Controls.Add(Me.NcWo3KryptonTextBox)
        Me.WP.Controls.Add(NcWo2Label)
        Me.WP.Controls.Add(Me.NcWo2KryptonTextBox)
        Me.WP.Controls.Add(NcWo1Label)
        Me.WP.Controls.Add(Me.NcWo1KryptonTextBox)
        Me.WP.Controls.Add(NcWo0Label)
        Me.WP.Controls.Add(Me.NcWo0KryptonTextBox)
        Me.WP.Controls.Add(Me.EQLink)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.ARLink)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(ReceivedByLabel)
        Me.WP.Controls.Add(Me.ReceivedByKryptonTextBox)
        Me.WP.Controls.Add(WorNotesLabel)
        Me.WP.Controls.Add(Me.WorNotesKryptonTextBox)
        Me.WP.Controls.Add(RemedyLabel)
        Me.WP.Controls.Add(Me.RemedyKryptonTextBox)
        Me.WP.Controls.Add(ProblemLabel)
        Me.WP.Controls.Add(Me.ProblemKryptonTextBox)
        Me.WP.Controls.Add(SerialNoLabel)
        Me.WP.Controls.Add(Me.SerialNoKryptonTextBox)
        Me.WP.Controls.Add(PartNoLabel)
        Me.WP.Controls.Add(Me.PartNoKryptonTextBox)
        Me.WP.Controls.Add(Me.EquDescKryptonTextBox)
        Me.WP.Controls.Add(EquCodeLabel)
        Me.WP.Controls.Add(Me.EquCodeKryptonTextBox)
        Me.WP.Controls.Add(ContactIdLabel)
        Me.WP.Controls.Add(Me.ContactIdKryptonTextBox)
        Me.WP.Controls.Add(Me.ClientNameKryptonTextBox)
        Me.WP.Controls.Add(ClientIdLabel)
        Me.WP.Controls.Add(Me.ClientIdKryptonTextBox)
        Me.WP.Controls.Add(ReferenceNoLabel)
        Me.WP.Controls.Add(Me.ReferenceNoKryptonTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.WoDueTimeKryptonTextBox)
        Me.WP.Controls.Add(WoDueDateLabel)
        Me.WP.Controls.Add(Me.WoDueDateKryptonTextBox)
        Me.WP.Controls.Add(Me.WoTimeKryptonTextBox)
        Me.WP.Controls.Add(WoDateLabel)
        Me.WP.Controls.Add(Me.WoDateKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(946, 584)
        '
        'ActionBar1
        '
        Me.ActionBar1.Size = New System.Drawing.Size(946, 42)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(948, 666)
        '
        'WoDueDateLabel
        '
        WoDueDateLabel.Location = New System.Drawing.Point(457, 70)
        WoDueDateLabel.Name = "WoDueDateLabel"
        WoDueDateLabel.Size = New System.Drawing.Size(80, 19)
        WoDueDateLabel.TabIndex = 92
        WoDueDateLabel.Text = "Wo Due Date:"
        '
        'WoDateLabel
        '
        WoDateLabel.Location = New System.Drawing.Point(457, 42)
        WoDateLabel.Name = "WoDateLabel"
        WoDateLabel.Size = New System.Drawing.Size(56, 19)
        WoDateLabel.TabIndex = 91
        WoDateLabel.Text = "Wo Date:"
        '
        'ReferenceNoLabel
        '
        ReferenceNoLabel.Location = New System.Drawing.Point(17, 49)
        ReferenceNoLabel.Name = "ReferenceNoLabel"
        ReferenceNoLabel.Size = New System.Drawing.Size(80, 19)
        ReferenceNoLabel.TabIndex = 97
        ReferenceNoLabel.Text = "Reference No:"
        '
        'ReceivedByLabel
        '
        ReceivedByLabel.Location = New System.Drawing.Point(15, 104)
        ReceivedByLabel.Name = "ReceivedByLabel"
        ReceivedByLabel.Size = New System.Drawing.Size(72, 19)
        ReceivedByLabel.TabIndex = 117
        ReceivedByLabel.Text = "Received By:"
        '
        'WorNotesLabel
        '
        WorNotesLabel.Location = New System.Drawing.Point(15, 397)
        WorNotesLabel.Name = "WorNotesLabel"
        WorNotesLabel.Size = New System.Drawing.Size(67, 19)
        WorNotesLabel.TabIndex = 116
        WorNotesLabel.Text = "Wor Notes:"
        '
        'RemedyLabel
        '
        RemedyLabel.Location = New System.Drawing.Point(17, 344)
        RemedyLabel.Name = "RemedyLabel"
        RemedyLabel.Size = New System.Drawing.Size(53, 19)
        RemedyLabel.TabIndex = 115
        RemedyLabel.Text = "Remedy:"
        '
        'ProblemLabel
        '
        ProblemLabel.Location = New System.Drawing.Point(15, 290)
        ProblemLabel.Name = "ProblemLabel"
        ProblemLabel.Size = New System.Drawing.Size(55, 19)
        ProblemLabel.TabIndex = 114
        ProblemLabel.Text = "Problem:"
        '
        'SerialNoLabel
        '
        SerialNoLabel.Location = New System.Drawing.Point(468, 246)
        SerialNoLabel.Name = "SerialNoLabel"
        SerialNoLabel.Size = New System.Drawing.Size(58, 19)
        SerialNoLabel.TabIndex = 113
        SerialNoLabel.Text = "Serial No:"
        '
        'PartNoLabel
        '
        PartNoLabel.Location = New System.Drawing.Point(17, 246)
        PartNoLabel.Name = "PartNoLabel"
        PartNoLabel.Size = New System.Drawing.Size(51, 19)
        PartNoLabel.TabIndex = 112
        PartNoLabel.Text = "Part No:"
        '
        'EquCodeLabel
        '
        EquCodeLabel.Location = New System.Drawing.Point(15, 218)
        EquCodeLabel.Name = "EquCodeLabel"
        EquCodeLabel.Size = New System.Drawing.Size(61, 19)
        EquCodeLabel.TabIndex = 111
        EquCodeLabel.Text = "Equ Code:"
        '
        'ContactIdLabel
        '
        ContactIdLabel.Location = New System.Drawing.Point(15, 174)
        ContactIdLabel.Name = "ContactIdLabel"
        ContactIdLabel.Size = New System.Drawing.Size(64, 19)
        ContactIdLabel.TabIndex = 110
        ContactIdLabel.Text = "Contact Id:"
        '
        'ClientIdLabel
        '
        ClientIdLabel.Location = New System.Drawing.Point(15, 146)
        ClientIdLabel.Name = "ClientIdLabel"
        ClientIdLabel.Size = New System.Drawing.Size(54, 19)
        ClientIdLabel.TabIndex = 108
        ClientIdLabel.Text = "Client Id:"
        '
        'NcWo9Label
        '
        NcWo9Label.Location = New System.Drawing.Point(468, 553)
        NcWo9Label.Name = "NcWo9Label"
        NcWo9Label.Size = New System.Drawing.Size(53, 19)
        NcWo9Label.TabIndex = 147
        NcWo9Label.Text = "Nc Wo9:"
        '
        'NcWo4Label
        '
        NcWo4Label.Location = New System.Drawing.Point(20, 556)
        NcWo4Label.Name = "NcWo4Label"
        NcWo4Label.Size = New System.Drawing.Size(53, 19)
        NcWo4Label.TabIndex = 142
        NcWo4Label.Text = "Nc Wo4:"
        '
        'NcWo8Label
        '
        NcWo8Label.Location = New System.Drawing.Point(468, 525)
        NcWo8Label.Name = "NcWo8Label"
        NcWo8Label.Size = New System.Drawing.Size(53, 19)
        NcWo8Label.TabIndex = 146
        NcWo8Label.Text = "Nc Wo8:"
        '
        'NcWo3Label
        '
        NcWo3Label.Location = New System.Drawing.Point(20, 528)
        NcWo3Label.Name = "NcWo3Label"
        NcWo3Label.Size = New System.Drawing.Size(53, 19)
        NcWo3Label.TabIndex = 141
        NcWo3Label.Text = "Nc Wo3:"
        '
        'NcWo7Label
        '
        NcWo7Label.Location = New System.Drawing.Point(468, 497)
        NcWo7Label.Name = "NcWo7Label"
        NcWo7Label.Size = New System.Drawing.Size(53, 19)
        NcWo7Label.TabIndex = 145
        NcWo7Label.Text = "Nc Wo7:"
        '
        'NcWo2Label
        '
        NcWo2Label.Location = New System.Drawing.Point(20, 500)
        NcWo2Label.Name = "NcWo2Label"
        NcWo2Label.Size = New System.Drawing.Size(53, 19)
        NcWo2Label.TabIndex = 140
        NcWo2Label.Text = "Nc Wo2:"
        '
        'NcWo6Label
        '
        NcWo6Label.Location = New System.Drawing.Point(468, 469)
        NcWo6Label.Name = "NcWo6Label"
        NcWo6Label.Size = New System.Drawing.Size(53, 19)
        NcWo6Label.TabIndex = 144
        NcWo6Label.Text = "Nc Wo6:"
        '
        'NcWo1Label
        '
        NcWo1Label.Location = New System.Drawing.Point(20, 472)
        NcWo1Label.Name = "NcWo1Label"
        NcWo1Label.Size = New System.Drawing.Size(53, 19)
        NcWo1Label.TabIndex = 139
        NcWo1Label.Text = "Nc Wo1:"
        '
        'NcWo5Label
        '
        NcWo5Label.Location = New System.Drawing.Point(468, 441)
        NcWo5Label.Name = "NcWo5Label"
        NcWo5Label.Size = New System.Drawing.Size(53, 19)
        NcWo5Label.TabIndex = 143
        NcWo5Label.Text = "Nc Wo5:"
        '
        'NcWo0Label
        '
        NcWo0Label.Location = New System.Drawing.Point(20, 444)
        NcWo0Label.Name = "NcWo0Label"
        NcWo0Label.Size = New System.Drawing.Size(53, 19)
        NcWo0Label.TabIndex = 138
        NcWo0Label.Text = "Nc Wo0:"
        '
        'WoTypeLabel12
        '
        WoTypeLabel12.Location = New System.Drawing.Point(20, 6)
        WoTypeLabel12.Name = "WoTypeLabel12"
        WoTypeLabel12.Size = New System.Drawing.Size(57, 19)
        WoTypeLabel12.TabIndex = 7
        WoTypeLabel12.Text = "Wo Type:"
        '
        'WOTPBindingSource
        '
        Me.WOTPBindingSource.DataSource = GetType(velvatix.BO.CSM.WOTP)
        '
        'WoTypeKryptonTextBox
        '
        Me.WoTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "WoType", True))
        Me.WoTypeKryptonTextBox.Location = New System.Drawing.Point(17, 6)
        Me.WoTypeKryptonTextBox.Name = "WoTypeKryptonTextBox"
        Me.WoTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoTypeKryptonTextBox.TabIndex = 1
        '
        'CalendarLink2
        '
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.WoDueDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(693, 70)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 93
        Me.CalendarLink2.TabStop = False
        '
        'WoDueDateKryptonTextBox
        '
        Me.WoDueDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "WoDueDate", True))
        Me.WoDueDateKryptonTextBox.Location = New System.Drawing.Point(593, 70)
        Me.WoDueDateKryptonTextBox.Name = "WoDueDateKryptonTextBox"
        Me.WoDueDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoDueDateKryptonTextBox.TabIndex = 4
        Me.WoDueDateKryptonTextBox.Tag = ""
        '
        'CalendarLink1
        '
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.WoDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(693, 42)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 94
        Me.CalendarLink1.TabStop = False
        '
        'WoDateKryptonTextBox
        '
        Me.WoDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "WoDate", True))
        Me.WoDateKryptonTextBox.Location = New System.Drawing.Point(593, 42)
        Me.WoDateKryptonTextBox.Name = "WoDateKryptonTextBox"
        Me.WoDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoDateKryptonTextBox.TabIndex = 2
        Me.WoDateKryptonTextBox.Tag = ""
        '
        'WoDueTimeKryptonTextBox
        '
        Me.WoDueTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "WoDueTime", True))
        Me.WoDueTimeKryptonTextBox.Location = New System.Drawing.Point(729, 70)
        Me.WoDueTimeKryptonTextBox.Name = "WoDueTimeKryptonTextBox"
        Me.WoDueTimeKryptonTextBox.Size = New System.Drawing.Size(67, 22)
        Me.WoDueTimeKryptonTextBox.TabIndex = 5
        '
        'WoTimeKryptonTextBox
        '
        Me.WoTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "WoTime", True))
        Me.WoTimeKryptonTextBox.Location = New System.Drawing.Point(729, 42)
        Me.WoTimeKryptonTextBox.Name = "WoTimeKryptonTextBox"
        Me.WoTimeKryptonTextBox.Size = New System.Drawing.Size(67, 22)
        Me.WoTimeKryptonTextBox.TabIndex = 3
        '
        'key
        '
        Me.key.BackColor = System.Drawing.Color.Transparent
        Me.key.Controls.Add(Me.WoTypeKryptonTextBox)
        Me.key.Controls.Add(Me.WOTLink)
        Me.key.Controls.Add(Me.KryptonLabel13)
        Me.key.Location = New System.Drawing.Point(163, 3)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(482, 36)
        Me.key.TabIndex = 0
        '
        'WOTLink
        '
        Me.WOTLink.AutoSize = True
        Me.WOTLink.BackColor = System.Drawing.Color.Transparent
        Me.WOTLink.DescriptionLabel = Me.KryptonLabel13
        Me.WOTLink.LinkLabel = Nothing
        Me.WOTLink.LinkSourceCode = "WOT"
        Me.WOTLink.LinkTextBox = Me.WoTypeKryptonTextBox
        Me.WOTLink.Location = New System.Drawing.Point(124, 6)
        Me.WOTLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.WOTLink.Name = "WOTLink"
        Me.WOTLink.Prompt = "Select Asset Code"
        Me.WOTLink.Size = New System.Drawing.Size(29, 20)
        Me.WOTLink.TabIndex = 122
        Me.WOTLink.TabStop = False
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel13.AutoSize = False
        Me.KryptonLabel13.Location = New System.Drawing.Point(153, 5)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(140, 22)
        Me.KryptonLabel13.TabIndex = 125
        Me.KryptonLabel13.TabStop = False
        Me.KryptonLabel13.Text = "..."
        '
        'ReferenceNoKryptonTextBox
        '
        Me.ReferenceNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "ReferenceNo", True))
        Me.ReferenceNoKryptonTextBox.Location = New System.Drawing.Point(165, 42)
        Me.ReferenceNoKryptonTextBox.Name = "ReferenceNoKryptonTextBox"
        Me.ReferenceNoKryptonTextBox.Size = New System.Drawing.Size(119, 26)
        Me.ReferenceNoKryptonTextBox.TabIndex = 1
        '
        'EQLink
        '
        Me.EQLink.AutoSize = True
        Me.EQLink.BackColor = System.Drawing.Color.Transparent
        Me.EQLink.DescriptionLabel = Nothing
        Me.EQLink.LinkLabel = Nothing
        Me.EQLink.LinkSourceCode = "IR"
        Me.EQLink.LinkTextBox = Me.EquCodeKryptonTextBox
        Me.EQLink.Location = New System.Drawing.Point(287, 219)
        Me.EQLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EQLink.Name = "EQLink"
        Me.EQLink.Prompt = "Select Asset Code"
        Me.EQLink.Size = New System.Drawing.Size(22, 20)
        Me.EQLink.TabIndex = 127
        Me.EQLink.TabStop = False
        '
        'EquCodeKryptonTextBox
        '
        Me.EquCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "EquCode", True))
        Me.EquCodeKryptonTextBox.Location = New System.Drawing.Point(165, 218)
        Me.EquCodeKryptonTextBox.Name = "EquCodeKryptonTextBox"
        Me.EquCodeKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.EquCodeKryptonTextBox.TabIndex = 10
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CL"
        Me.QueryLink1.LinkTextBox = Me.ClientIdKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(287, 146)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Asset Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 126
        Me.QueryLink1.TabStop = False
        '
        'ClientIdKryptonTextBox
        '
        Me.ClientIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "ClientId", True))
        Me.ClientIdKryptonTextBox.Location = New System.Drawing.Point(165, 146)
        Me.ClientIdKryptonTextBox.Name = "ClientIdKryptonTextBox"
        Me.ClientIdKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.ClientIdKryptonTextBox.TabIndex = 7
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CNT"
        Me.QueryLink2.LinkTextBox = Me.ContactIdKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(287, 174)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Asset Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 123
        Me.QueryLink2.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel2.Location = New System.Drawing.Point(316, 173)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 124
        Me.KryptonLabel2.TabStop = False
        Me.KryptonLabel2.Text = "..."
        '
        'ContactIdKryptonTextBox
        '
        Me.ContactIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "ContactId", True))
        Me.ContactIdKryptonTextBox.Location = New System.Drawing.Point(165, 174)
        Me.ContactIdKryptonTextBox.Name = "ContactIdKryptonTextBox"
        Me.ContactIdKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.ContactIdKryptonTextBox.TabIndex = 9
        '
        'ARLink
        '
        Me.ARLink.AutoSize = True
        Me.ARLink.BackColor = System.Drawing.Color.Transparent
        Me.ARLink.DescriptionLabel = Me.KryptonLabel1
        Me.ARLink.LinkLabel = Nothing
        Me.ARLink.LinkSourceCode = "EMP"
        Me.ARLink.LinkTextBox = Me.ReceivedByKryptonTextBox
        Me.ARLink.Location = New System.Drawing.Point(287, 105)
        Me.ARLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ARLink.Name = "ARLink"
        Me.ARLink.Prompt = "Select Asset Code"
        Me.ARLink.Size = New System.Drawing.Size(29, 20)
        Me.ARLink.TabIndex = 122
        Me.ARLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(316, 104)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 125
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Text = "..."
        '
        'ReceivedByKryptonTextBox
        '
        Me.ReceivedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "ReceivedBy", True))
        Me.ReceivedByKryptonTextBox.Location = New System.Drawing.Point(165, 104)
        Me.ReceivedByKryptonTextBox.Name = "ReceivedByKryptonTextBox"
        Me.ReceivedByKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.ReceivedByKryptonTextBox.TabIndex = 6
        '
        'WorNotesKryptonTextBox
        '
        Me.WorNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "WorNotes", True))
        Me.WorNotesKryptonTextBox.Location = New System.Drawing.Point(165, 397)
        Me.WorNotesKryptonTextBox.Name = "WorNotesKryptonTextBox"
        Me.WorNotesKryptonTextBox.Size = New System.Drawing.Size(762, 22)
        Me.WorNotesKryptonTextBox.TabIndex = 16
        '
        'RemedyKryptonTextBox
        '
        Me.RemedyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "Remedy", True))
        Me.RemedyKryptonTextBox.Location = New System.Drawing.Point(165, 344)
        Me.RemedyKryptonTextBox.Multiline = True
        Me.RemedyKryptonTextBox.Name = "RemedyKryptonTextBox"
        Me.RemedyKryptonTextBox.Size = New System.Drawing.Size(762, 47)
        Me.RemedyKryptonTextBox.TabIndex = 15
        '
        'ProblemKryptonTextBox
        '
        Me.ProblemKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "Problem", True))
        Me.ProblemKryptonTextBox.Location = New System.Drawing.Point(165, 290)
        Me.ProblemKryptonTextBox.Multiline = True
        Me.ProblemKryptonTextBox.Name = "ProblemKryptonTextBox"
        Me.ProblemKryptonTextBox.Size = New System.Drawing.Size(762, 48)
        Me.ProblemKryptonTextBox.TabIndex = 14
        '
        'SerialNoKryptonTextBox
        '
        Me.SerialNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "SerialNo", True))
        Me.SerialNoKryptonTextBox.Location = New System.Drawing.Point(593, 246)
        Me.SerialNoKryptonTextBox.Name = "SerialNoKryptonTextBox"
        Me.SerialNoKryptonTextBox.Size = New System.Drawing.Size(334, 22)
        Me.SerialNoKryptonTextBox.TabIndex = 13
        '
        'PartNoKryptonTextBox
        '
        Me.PartNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "PartNo", True))
        Me.PartNoKryptonTextBox.Location = New System.Drawing.Point(165, 246)
        Me.PartNoKryptonTextBox.Name = "PartNoKryptonTextBox"
        Me.PartNoKryptonTextBox.Size = New System.Drawing.Size(286, 22)
        Me.PartNoKryptonTextBox.TabIndex = 12
        '
        'EquDescKryptonTextBox
        '
        Me.EquDescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "EquDesc", True))
        Me.EquDescKryptonTextBox.Location = New System.Drawing.Point(316, 218)
        Me.EquDescKryptonTextBox.Name = "EquDescKryptonTextBox"
        Me.EquDescKryptonTextBox.Size = New System.Drawing.Size(611, 22)
        Me.EquDescKryptonTextBox.TabIndex = 11
        '
        'ClientNameKryptonTextBox
        '
        Me.ClientNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "ClientName", True))
        Me.ClientNameKryptonTextBox.Location = New System.Drawing.Point(316, 146)
        Me.ClientNameKryptonTextBox.Name = "ClientNameKryptonTextBox"
        Me.ClientNameKryptonTextBox.Size = New System.Drawing.Size(611, 22)
        Me.ClientNameKryptonTextBox.TabIndex = 8
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.AutoSize = False
        Me.KryptonLabel11.Location = New System.Drawing.Point(726, 553)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel11.TabIndex = 162
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.AutoSize = False
        Me.KryptonLabel6.Location = New System.Drawing.Point(298, 553)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel6.TabIndex = 163
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.AutoSize = False
        Me.KryptonLabel10.Location = New System.Drawing.Point(726, 525)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel10.TabIndex = 160
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = False
        Me.KryptonLabel5.Location = New System.Drawing.Point(298, 525)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel5.TabIndex = 161
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.AutoSize = False
        Me.KryptonLabel9.Location = New System.Drawing.Point(726, 497)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel9.TabIndex = 166
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.AutoSize = False
        Me.KryptonLabel4.Location = New System.Drawing.Point(298, 497)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel4.TabIndex = 167
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.AutoSize = False
        Me.KryptonLabel8.Location = New System.Drawing.Point(726, 469)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel8.TabIndex = 164
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.AutoSize = False
        Me.KryptonLabel3.Location = New System.Drawing.Point(298, 469)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel3.TabIndex = 165
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink11.LinkLabel = NcWo9Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.NcWo9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(700, 553)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select - Analysis Code"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink11.TabIndex = 154
        Me.QueryLink11.TabStop = False
        '
        'NcWo9KryptonTextBox
        '
        Me.NcWo9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo9", True))
        Me.NcWo9KryptonTextBox.Location = New System.Drawing.Point(593, 553)
        Me.NcWo9KryptonTextBox.Name = "NcWo9KryptonTextBox"
        Me.NcWo9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo9KryptonTextBox.TabIndex = 26
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = NcWo4Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.NcWo4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(272, 553)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select - Analysis Code"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink6.TabIndex = 155
        Me.QueryLink6.TabStop = False
        '
        'NcWo4KryptonTextBox
        '
        Me.NcWo4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo4", True))
        Me.NcWo4KryptonTextBox.Location = New System.Drawing.Point(165, 553)
        Me.NcWo4KryptonTextBox.Name = "NcWo4KryptonTextBox"
        Me.NcWo4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo4KryptonTextBox.TabIndex = 21
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink10.LinkLabel = NcWo8Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.NcWo8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(700, 525)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select - Analysis Code"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink10.TabIndex = 152
        Me.QueryLink10.TabStop = False
        '
        'NcWo8KryptonTextBox
        '
        Me.NcWo8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo8", True))
        Me.NcWo8KryptonTextBox.Location = New System.Drawing.Point(593, 525)
        Me.NcWo8KryptonTextBox.Name = "NcWo8KryptonTextBox"
        Me.NcWo8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo8KryptonTextBox.TabIndex = 25
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.LinkLabel = NcWo3Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.NcWo3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(272, 525)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select - Analysis Code"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink5.TabIndex = 153
        Me.QueryLink5.TabStop = False
        '
        'NcWo3KryptonTextBox
        '
        Me.NcWo3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo3", True))
        Me.NcWo3KryptonTextBox.Location = New System.Drawing.Point(165, 525)
        Me.NcWo3KryptonTextBox.Name = "NcWo3KryptonTextBox"
        Me.NcWo3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo3KryptonTextBox.TabIndex = 20
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink9.LinkLabel = NcWo7Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.NcWo7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(700, 497)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select - Analysis Code"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink9.TabIndex = 158
        Me.QueryLink9.TabStop = False
        '
        'NcWo7KryptonTextBox
        '
        Me.NcWo7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo7", True))
        Me.NcWo7KryptonTextBox.Location = New System.Drawing.Point(593, 497)
        Me.NcWo7KryptonTextBox.Name = "NcWo7KryptonTextBox"
        Me.NcWo7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo7KryptonTextBox.TabIndex = 24
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.LinkLabel = NcWo2Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.NcWo2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(272, 497)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select - Analysis Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink4.TabIndex = 159
        Me.QueryLink4.TabStop = False
        '
        'NcWo2KryptonTextBox
        '
        Me.NcWo2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo2", True))
        Me.NcWo2KryptonTextBox.Location = New System.Drawing.Point(165, 497)
        Me.NcWo2KryptonTextBox.Name = "NcWo2KryptonTextBox"
        Me.NcWo2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo2KryptonTextBox.TabIndex = 19
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink8.LinkLabel = NcWo6Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.NcWo6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(700, 469)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select - Analysis Code"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink8.TabIndex = 156
        Me.QueryLink8.TabStop = False
        '
        'NcWo6KryptonTextBox
        '
        Me.NcWo6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo6", True))
        Me.NcWo6KryptonTextBox.Location = New System.Drawing.Point(593, 469)
        Me.NcWo6KryptonTextBox.Name = "NcWo6KryptonTextBox"
        Me.NcWo6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo6KryptonTextBox.TabIndex = 23
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.LinkLabel = NcWo1Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.NcWo1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(272, 469)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select - Analysis Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 157
        Me.QueryLink3.TabStop = False
        '
        'NcWo1KryptonTextBox
        '
        Me.NcWo1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo1", True))
        Me.NcWo1KryptonTextBox.Location = New System.Drawing.Point(165, 469)
        Me.NcWo1KryptonTextBox.Name = "NcWo1KryptonTextBox"
        Me.NcWo1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo1KryptonTextBox.TabIndex = 18
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.AutoSize = False
        Me.KryptonLabel7.Location = New System.Drawing.Point(726, 441)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel7.TabIndex = 150
        Me.KryptonLabel7.Text = "..."
        '
        'labA0
        '
        Me.labA0.AutoSize = False
        Me.labA0.Location = New System.Drawing.Point(298, 441)
        Me.labA0.Name = "lbA0"
        Me.labA0.Size = New System.Drawing.Size(149, 25)
        Me.labA0.TabIndex = 151
        Me.labA0.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink7.LinkLabel = NcWo5Label
        Me.QueryLink7.LinkSourceCode = ""
        Me.QueryLink7.LinkTextBox = Me.NcWo5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(700, 441)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select - Analysis Code"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink7.TabIndex = 148
        Me.QueryLink7.TabStop = False
        '
        'NcWo5KryptonTextBox
        '
        Me.NcWo5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo5", True))
        Me.NcWo5KryptonTextBox.Location = New System.Drawing.Point(593, 441)
        Me.NcWo5KryptonTextBox.Name = "NcWo5KryptonTextBox"
        Me.NcWo5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo5KryptonTextBox.TabIndex = 22
        '
        'T0Link
        '
        Me.T0Link.AutoSize = True
        Me.T0Link.BackColor = System.Drawing.Color.Transparent
        Me.T0Link.DescriptionLabel = Me.labA0
        Me.T0Link.LinkLabel = NcWo0Label
        Me.T0Link.LinkSourceCode = ""
        Me.T0Link.LinkTextBox = Me.NcWo0KryptonTextBox
        Me.T0Link.Location = New System.Drawing.Point(272, 441)
        Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T0Link.Name = "T0Link"
        Me.T0Link.Prompt = "Select - Analysis Code"
        Me.T0Link.Size = New System.Drawing.Size(29, 26)
        Me.T0Link.TabIndex = 149
        Me.T0Link.TabStop = False
        '
        'NcWo0KryptonTextBox
        '
        Me.NcWo0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTPBindingSource, "NcWo0", True))
        Me.NcWo0KryptonTextBox.Location = New System.Drawing.Point(165, 441)
        Me.NcWo0KryptonTextBox.Name = "NcWo0KryptonTextBox"
        Me.NcWo0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo0KryptonTextBox.TabIndex = 17
        '
        'WOTPUI
        '
        Me.Name = "WOTPUI"
        Me.Size = New System.Drawing.Size(948, 666)
        CType(Me.WOTPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.key.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WoTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WOTPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents WoDueDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents WoDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoDueTimeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoTimeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReferenceNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EQLink As velvatix.UI.QueryLink
    Friend WithEvents EquCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ClientIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContactIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ARLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReceivedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WorNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RemedyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ProblemKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SerialNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EquDescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ClientNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents NcWo9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents NcWo4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents NcWo8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents NcWo3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents NcWo7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents NcWo2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents NcWo6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents NcWo1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents NcWo5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T0Link As velvatix.UI.QueryLink
    Friend WithEvents NcWo0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WOTLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
