Namespace CSM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOUI
    Inherits velvatix.UI.UIGenPart
    
    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    
    'Required by the Gizmox.WebGUI.Forms UserControl1 Designer
    Private components As System.ComponentModel.IContainer
    
    'REMARK: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.WoIdLabel = New Gizmox.WebGUI.Forms.Label
        Me.WorStatusLabel = New Gizmox.WebGUI.Forms.Label
        Me.ReferenceNoLabel = New Gizmox.WebGUI.Forms.Label
        Me.WoTypeLabel = New Gizmox.WebGUI.Forms.Label
        Me.WoDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.WoDueDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.ClientIdLabel = New Gizmox.WebGUI.Forms.Label
        Me.ContactIdLabel = New Gizmox.WebGUI.Forms.Label
        Me.EquCodeLabel = New Gizmox.WebGUI.Forms.Label
        Me.PartNoLabel = New Gizmox.WebGUI.Forms.Label
        Me.SerialNoLabel = New Gizmox.WebGUI.Forms.Label
        Me.ProblemLabel = New Gizmox.WebGUI.Forms.Label
        Me.RemedyLabel = New Gizmox.WebGUI.Forms.Label
        Me.WorNotesLabel = New Gizmox.WebGUI.Forms.Label
        Me.ReceivedByLabel = New Gizmox.WebGUI.Forms.Label
        Me.NcWo0Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo1Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo2Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo3Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo4Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo5Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo6Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo7Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo8Label = New Gizmox.WebGUI.Forms.Label
        Me.NcWo9Label = New Gizmox.WebGUI.Forms.Label
        Me.WOBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.WoIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WorStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ReferenceNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WoTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WoDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WoTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WoDueDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WoDueTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ClientIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ClientNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ContactIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.EquCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.EquDescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PartNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SerialNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ProblemKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.RemedyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WorNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ReceivedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NcWo9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel
        Me.ARLink = New velvatix.UI.QueryLink
        Me.Label2 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.QueryLink2 = New velvatix.UI.QueryLink
        Me.labA0 = New Gizmox.WebGUI.Forms.Label
        Me.T0Link = New velvatix.UI.QueryLink
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink3 = New velvatix.UI.QueryLink
        Me.QueryLink4 = New velvatix.UI.QueryLink
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink5 = New velvatix.UI.QueryLink
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink6 = New velvatix.UI.QueryLink
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink7 = New velvatix.UI.QueryLink
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink8 = New velvatix.UI.QueryLink
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink9 = New velvatix.UI.QueryLink
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink10 = New velvatix.UI.QueryLink
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink11 = New velvatix.UI.QueryLink
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label
        Me.CalendarLink1 = New velvatix.UI.CalendarLink
        Me.CalendarLink2 = New velvatix.UI.CalendarLink
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.EQLink = New velvatix.UI.QueryLink
        Me.ContactNameTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AddressTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AddressLabel = New Gizmox.WebGUI.Forms.Label
        Me.EmailLabel = New Gizmox.WebGUI.Forms.Label
        Me.EmailTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.MobileTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PhoneTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.MobileLabel = New Gizmox.WebGUI.Forms.Label
        Me.PhoneLabel = New Gizmox.WebGUI.Forms.Label
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WOBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.PhoneLabel)
        Me.WP.Controls.Add(Me.MobileLabel)
        Me.WP.Controls.Add(Me.PhoneTextBox)
        Me.WP.Controls.Add(Me.MobileTextBox)
        Me.WP.Controls.Add(Me.EmailTextBox)
        Me.WP.Controls.Add(Me.EmailLabel)
        Me.WP.Controls.Add(Me.AddressLabel)
        Me.WP.Controls.Add(Me.AddressTextBox)
        Me.WP.Controls.Add(Me.ContactNameTextBox)
        Me.WP.Controls.Add(Me.Label2)
        Me.WP.Controls.Add(Me.EQLink)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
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
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.ARLink)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.NcWo9Label)
        Me.WP.Controls.Add(Me.NcWo9KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo8Label)
        Me.WP.Controls.Add(Me.NcWo8KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo7Label)
        Me.WP.Controls.Add(Me.NcWo7KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo6Label)
        Me.WP.Controls.Add(Me.NcWo6KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo5Label)
        Me.WP.Controls.Add(Me.NcWo5KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo4Label)
        Me.WP.Controls.Add(Me.NcWo4KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo3Label)
        Me.WP.Controls.Add(Me.NcWo3KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo2Label)
        Me.WP.Controls.Add(Me.NcWo2KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo1Label)
        Me.WP.Controls.Add(Me.NcWo1KryptonTextBox)
        Me.WP.Controls.Add(Me.NcWo0Label)
        Me.WP.Controls.Add(Me.NcWo0KryptonTextBox)
        Me.WP.Controls.Add(Me.ReceivedByLabel)
        Me.WP.Controls.Add(Me.ReceivedByKryptonTextBox)
        Me.WP.Controls.Add(Me.WorNotesLabel)
        Me.WP.Controls.Add(Me.WorNotesKryptonTextBox)
        Me.WP.Controls.Add(Me.RemedyLabel)
        Me.WP.Controls.Add(Me.RemedyKryptonTextBox)
        Me.WP.Controls.Add(Me.ProblemLabel)
        Me.WP.Controls.Add(Me.ProblemKryptonTextBox)
        Me.WP.Controls.Add(Me.SerialNoLabel)
        Me.WP.Controls.Add(Me.SerialNoKryptonTextBox)
        Me.WP.Controls.Add(Me.PartNoLabel)
        Me.WP.Controls.Add(Me.PartNoKryptonTextBox)
        Me.WP.Controls.Add(Me.EquDescKryptonTextBox)
        Me.WP.Controls.Add(Me.EquCodeLabel)
        Me.WP.Controls.Add(Me.EquCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.ContactIdLabel)
        Me.WP.Controls.Add(Me.ContactIdKryptonTextBox)
        Me.WP.Controls.Add(Me.ClientNameKryptonTextBox)
        Me.WP.Controls.Add(Me.ClientIdLabel)
        Me.WP.Controls.Add(Me.ClientIdKryptonTextBox)
        Me.WP.Controls.Add(Me.WoDueTimeKryptonTextBox)
        Me.WP.Controls.Add(Me.WoDueDateLabel)
        Me.WP.Controls.Add(Me.WoDueDateKryptonTextBox)
        Me.WP.Controls.Add(Me.WoTimeKryptonTextBox)
        Me.WP.Controls.Add(Me.WoDateLabel)
        Me.WP.Controls.Add(Me.WoDateKryptonTextBox)
        Me.WP.Controls.Add(Me.WoTypeLabel)
        Me.WP.Controls.Add(Me.ReferenceNoLabel)
        Me.WP.Controls.Add(Me.ReferenceNoKryptonTextBox)
        Me.WP.Controls.Add(Me.WorStatusLabel)
        Me.WP.Controls.Add(Me.WoIdLabel)
        Me.WP.Size = New System.Drawing.Size(965, 580)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(967, 657)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'WoIdLabel
        '
        Me.WoIdLabel.AutoSize = True
        Me.WoIdLabel.Location = New System.Drawing.Point(690, 15)
        Me.WoIdLabel.Name = "WoIdLabel"
        Me.WoIdLabel.Size = New System.Drawing.Size(43, 19)
        Me.WoIdLabel.TabIndex = 0
        Me.WoIdLabel.Text = "Wo Id:"
        '
        'WorStatusLabel
        '
        Me.WorStatusLabel.AutoSize = True
        Me.WorStatusLabel.Location = New System.Drawing.Point(690, 83)
        Me.WorStatusLabel.Name = "WorStatusLabel"
        Me.WorStatusLabel.Size = New System.Drawing.Size(68, 19)
        Me.WorStatusLabel.TabIndex = 2
        Me.WorStatusLabel.Text = "Wor Status:"
        '
        'ReferenceNoLabel
        '
        Me.ReferenceNoLabel.AutoSize = True
        Me.ReferenceNoLabel.Location = New System.Drawing.Point(13, 15)
        Me.ReferenceNoLabel.Name = "ReferenceNoLabel"
        Me.ReferenceNoLabel.Size = New System.Drawing.Size(80, 19)
        Me.ReferenceNoLabel.TabIndex = 4
        Me.ReferenceNoLabel.Text = "Reference No:"
        '
        'WoTypeLabel
        '
        Me.WoTypeLabel.AutoSize = True
        Me.WoTypeLabel.Location = New System.Drawing.Point(690, 55)
        Me.WoTypeLabel.Name = "WoTypeLabel"
        Me.WoTypeLabel.Size = New System.Drawing.Size(57, 19)
        Me.WoTypeLabel.TabIndex = 6
        Me.WoTypeLabel.Text = "Wo Type:"
        '
        'WoDateLabel
        '
        Me.WoDateLabel.AutoSize = True
        Me.WoDateLabel.Location = New System.Drawing.Point(319, 15)
        Me.WoDateLabel.Name = "WoDateLabel"
        Me.WoDateLabel.Size = New System.Drawing.Size(56, 19)
        Me.WoDateLabel.TabIndex = 8
        Me.WoDateLabel.Text = "Wo Date:"
        '
        'WoDueDateLabel
        '
        Me.WoDueDateLabel.AutoSize = True
        Me.WoDueDateLabel.Location = New System.Drawing.Point(319, 43)
        Me.WoDueDateLabel.Name = "WoDueDateLabel"
        Me.WoDueDateLabel.Size = New System.Drawing.Size(80, 19)
        Me.WoDueDateLabel.TabIndex = 11
        Me.WoDueDateLabel.Text = "Wo Due Date:"
        '
        'ClientIdLabel
        '
        Me.ClientIdLabel.AutoSize = True
        Me.ClientIdLabel.Location = New System.Drawing.Point(13, 108)
        Me.ClientIdLabel.Name = "ClientIdLabel"
        Me.ClientIdLabel.Size = New System.Drawing.Size(54, 19)
        Me.ClientIdLabel.TabIndex = 14
        Me.ClientIdLabel.Text = "Client Id:"
        '
        'ContactIdLabel
        '
        Me.ContactIdLabel.AutoSize = True
        Me.ContactIdLabel.Location = New System.Drawing.Point(13, 136)
        Me.ContactIdLabel.Name = "ContactIdLabel"
        Me.ContactIdLabel.Size = New System.Drawing.Size(64, 19)
        Me.ContactIdLabel.TabIndex = 17
        Me.ContactIdLabel.Text = "Contact Id:"
        '
        'EquCodeLabel
        '
        Me.EquCodeLabel.AutoSize = True
        Me.EquCodeLabel.Location = New System.Drawing.Point(13, 245)
        Me.EquCodeLabel.Name = "EquCodeLabel"
        Me.EquCodeLabel.Size = New System.Drawing.Size(61, 19)
        Me.EquCodeLabel.TabIndex = 19
        Me.EquCodeLabel.Text = "Equ Code:"
        '
        'PartNoLabel
        '
        Me.PartNoLabel.AutoSize = True
        Me.PartNoLabel.Location = New System.Drawing.Point(15, 273)
        Me.PartNoLabel.Name = "PartNoLabel"
        Me.PartNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.PartNoLabel.TabIndex = 22
        Me.PartNoLabel.Text = "Part No:"
        '
        'SerialNoLabel
        '
        Me.SerialNoLabel.AutoSize = True
        Me.SerialNoLabel.Location = New System.Drawing.Point(466, 273)
        Me.SerialNoLabel.Name = "SerialNoLabel"
        Me.SerialNoLabel.Size = New System.Drawing.Size(58, 19)
        Me.SerialNoLabel.TabIndex = 24
        Me.SerialNoLabel.Text = "Serial No:"
        '
        'ProblemLabel
        '
        Me.ProblemLabel.AutoSize = True
        Me.ProblemLabel.Location = New System.Drawing.Point(13, 326)
        Me.ProblemLabel.Name = "ProblemLabel"
        Me.ProblemLabel.Size = New System.Drawing.Size(55, 19)
        Me.ProblemLabel.TabIndex = 26
        Me.ProblemLabel.Text = "Problem:"
        '
        'RemedyLabel
        '
        Me.RemedyLabel.AutoSize = True
        Me.RemedyLabel.Location = New System.Drawing.Point(13, 354)
        Me.RemedyLabel.Name = "RemedyLabel"
        Me.RemedyLabel.Size = New System.Drawing.Size(53, 19)
        Me.RemedyLabel.TabIndex = 28
        Me.RemedyLabel.Text = "Remedy:"
        '
        'WorNotesLabel
        '
        Me.WorNotesLabel.AutoSize = True
        Me.WorNotesLabel.Location = New System.Drawing.Point(13, 382)
        Me.WorNotesLabel.Name = "WorNotesLabel"
        Me.WorNotesLabel.Size = New System.Drawing.Size(67, 19)
        Me.WorNotesLabel.TabIndex = 30
        Me.WorNotesLabel.Text = "Wor Notes:"
        '
        'ReceivedByLabel
        '
        Me.ReceivedByLabel.AutoSize = True
        Me.ReceivedByLabel.Location = New System.Drawing.Point(13, 80)
        Me.ReceivedByLabel.Name = "ReceivedByLabel"
        Me.ReceivedByLabel.Size = New System.Drawing.Size(72, 19)
        Me.ReceivedByLabel.TabIndex = 32
        Me.ReceivedByLabel.Text = "Received By:"
        '
        'NcWo0Label
        '
        Me.NcWo0Label.AutoSize = True
        Me.NcWo0Label.Location = New System.Drawing.Point(13, 436)
        Me.NcWo0Label.Name = "NcWo0Label"
        Me.NcWo0Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo0Label.TabIndex = 49
        Me.NcWo0Label.Text = "Nc Wo0:"
        '
        'NcWo1Label
        '
        Me.NcWo1Label.AutoSize = True
        Me.NcWo1Label.Location = New System.Drawing.Point(13, 464)
        Me.NcWo1Label.Name = "NcWo1Label"
        Me.NcWo1Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo1Label.TabIndex = 50
        Me.NcWo1Label.Text = "Nc Wo1:"
        '
        'NcWo2Label
        '
        Me.NcWo2Label.AutoSize = True
        Me.NcWo2Label.Location = New System.Drawing.Point(13, 492)
        Me.NcWo2Label.Name = "NcWo2Label"
        Me.NcWo2Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo2Label.TabIndex = 51
        Me.NcWo2Label.Text = "Nc Wo2:"
        '
        'NcWo3Label
        '
        Me.NcWo3Label.AutoSize = True
        Me.NcWo3Label.Location = New System.Drawing.Point(13, 520)
        Me.NcWo3Label.Name = "NcWo3Label"
        Me.NcWo3Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo3Label.TabIndex = 52
        Me.NcWo3Label.Text = "Nc Wo3:"
        '
        'NcWo4Label
        '
        Me.NcWo4Label.AutoSize = True
        Me.NcWo4Label.Location = New System.Drawing.Point(13, 548)
        Me.NcWo4Label.Name = "NcWo4Label"
        Me.NcWo4Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo4Label.TabIndex = 53
        Me.NcWo4Label.Text = "Nc Wo4:"
        '
        'NcWo5Label
        '
        Me.NcWo5Label.AutoSize = True
        Me.NcWo5Label.Location = New System.Drawing.Point(469, 436)
        Me.NcWo5Label.Name = "NcWo5Label"
        Me.NcWo5Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo5Label.TabIndex = 54
        Me.NcWo5Label.Text = "Nc Wo5:"
        '
        'NcWo6Label
        '
        Me.NcWo6Label.AutoSize = True
        Me.NcWo6Label.Location = New System.Drawing.Point(469, 464)
        Me.NcWo6Label.Name = "NcWo6Label"
        Me.NcWo6Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo6Label.TabIndex = 55
        Me.NcWo6Label.Text = "Nc Wo6:"
        '
        'NcWo7Label
        '
        Me.NcWo7Label.AutoSize = True
        Me.NcWo7Label.Location = New System.Drawing.Point(469, 492)
        Me.NcWo7Label.Name = "NcWo7Label"
        Me.NcWo7Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo7Label.TabIndex = 56
        Me.NcWo7Label.Text = "Nc Wo7:"
        '
        'NcWo8Label
        '
        Me.NcWo8Label.AutoSize = True
        Me.NcWo8Label.Location = New System.Drawing.Point(469, 520)
        Me.NcWo8Label.Name = "NcWo8Label"
        Me.NcWo8Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo8Label.TabIndex = 57
        Me.NcWo8Label.Text = "Nc Wo8:"
        '
        'NcWo9Label
        '
        Me.NcWo9Label.AutoSize = True
        Me.NcWo9Label.Location = New System.Drawing.Point(469, 548)
        Me.NcWo9Label.Name = "NcWo9Label"
        Me.NcWo9Label.Size = New System.Drawing.Size(53, 19)
        Me.NcWo9Label.TabIndex = 58
        Me.NcWo9Label.Text = "Nc Wo9:"
        '
        'WOBindingSource
        '
        Me.WOBindingSource.DataSource = GetType(velvatix.BO.CSM.WO)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.WOBindingSource, true)
        '
        'WoIdKryptonTextBox
        '
        Me.WoIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WoId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoIdKryptonTextBox.Location = New System.Drawing.Point(12, 9)
        Me.WoIdKryptonTextBox.Name = "WoIdKryptonTextBox"
        Me.WoIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoIdKryptonTextBox.TabIndex = 1
        '
        'WorStatusKryptonTextBox
        '
        Me.WorStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WorStatus", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorStatusKryptonTextBox.Location = New System.Drawing.Point(14, 32)
        Me.WorStatusKryptonTextBox.Name = "WorStatusKryptonTextBox"
        Me.WorStatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WorStatusKryptonTextBox.TabIndex = 3
        '
        'ReferenceNoKryptonTextBox
        '
        Me.ReferenceNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "ReferenceNo", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReferenceNoKryptonTextBox.Location = New System.Drawing.Point(163, 15)
        Me.ReferenceNoKryptonTextBox.Name = "ReferenceNoKryptonTextBox"
        Me.ReferenceNoKryptonTextBox.Size = New System.Drawing.Size(119, 26)
        Me.ReferenceNoKryptonTextBox.TabIndex = 0
        '
        'WoTypeKryptonTextBox
        '
        Me.WoTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WoType", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoTypeKryptonTextBox.Location = New System.Drawing.Point(14, 4)
        Me.WoTypeKryptonTextBox.Name = "WoTypeKryptonTextBox"
        Me.WoTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoTypeKryptonTextBox.TabIndex = 7
        '
        'WoDateKryptonTextBox
        '
        Me.WoDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WoDate", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoDateKryptonTextBox.Location = New System.Drawing.Point(455, 15)
        Me.WoDateKryptonTextBox.Name = "WoDateKryptonTextBox"
        Me.WoDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoDateKryptonTextBox.TabIndex = 1
        Me.WoDateKryptonTextBox.Tag = ""
        '
        'WoTimeKryptonTextBox
        '
        Me.WoTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WoTime", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoTimeKryptonTextBox.Location = New System.Drawing.Point(591, 15)
        Me.WoTimeKryptonTextBox.Name = "WoTimeKryptonTextBox"
        Me.WoTimeKryptonTextBox.Size = New System.Drawing.Size(67, 22)
        Me.WoTimeKryptonTextBox.TabIndex = 2
        '
        'WoDueDateKryptonTextBox
        '
        Me.WoDueDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WoDueDate", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoDueDateKryptonTextBox.Location = New System.Drawing.Point(455, 43)
        Me.WoDueDateKryptonTextBox.Name = "WoDueDateKryptonTextBox"
        Me.WoDueDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoDueDateKryptonTextBox.TabIndex = 3
        Me.WoDueDateKryptonTextBox.Tag = ""
        '
        'WoDueTimeKryptonTextBox
        '
        Me.WoDueTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WoDueTime", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoDueTimeKryptonTextBox.Location = New System.Drawing.Point(591, 43)
        Me.WoDueTimeKryptonTextBox.Name = "WoDueTimeKryptonTextBox"
        Me.WoDueTimeKryptonTextBox.Size = New System.Drawing.Size(67, 22)
        Me.WoDueTimeKryptonTextBox.TabIndex = 4
        '
        'ClientIdKryptonTextBox
        '
        Me.ClientIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "ClientId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ClientIdKryptonTextBox.Location = New System.Drawing.Point(163, 108)
        Me.ClientIdKryptonTextBox.Name = "ClientIdKryptonTextBox"
        Me.ClientIdKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.ClientIdKryptonTextBox.TabIndex = 6
        '
        'ClientNameKryptonTextBox
        '
        Me.ClientNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "ClientName", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ClientNameKryptonTextBox.Location = New System.Drawing.Point(314, 108)
        Me.ClientNameKryptonTextBox.Name = "ClientNameKryptonTextBox"
        Me.ClientNameKryptonTextBox.Size = New System.Drawing.Size(353, 22)
        Me.ClientNameKryptonTextBox.TabIndex = 7
        '
        'ContactIdKryptonTextBox
        '
        Me.ContactIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "ContactId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContactIdKryptonTextBox.Location = New System.Drawing.Point(163, 136)
        Me.ContactIdKryptonTextBox.Name = "ContactIdKryptonTextBox"
        Me.ContactIdKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.ContactIdKryptonTextBox.TabIndex = 8
        '
        'EquCodeKryptonTextBox
        '
        Me.EquCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "EquCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EquCodeKryptonTextBox.Location = New System.Drawing.Point(163, 245)
        Me.EquCodeKryptonTextBox.Name = "EquCodeKryptonTextBox"
        Me.EquCodeKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.EquCodeKryptonTextBox.TabIndex = 14
        '
        'EquDescKryptonTextBox
        '
        Me.EquDescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "EquDesc", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EquDescKryptonTextBox.Location = New System.Drawing.Point(314, 245)
        Me.EquDescKryptonTextBox.Name = "EquDescKryptonTextBox"
        Me.EquDescKryptonTextBox.Size = New System.Drawing.Size(611, 22)
        Me.EquDescKryptonTextBox.TabIndex = 15
        '
        'PartNoKryptonTextBox
        '
        Me.PartNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "PartNo", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartNoKryptonTextBox.Location = New System.Drawing.Point(163, 273)
        Me.PartNoKryptonTextBox.Name = "PartNoKryptonTextBox"
        Me.PartNoKryptonTextBox.Size = New System.Drawing.Size(286, 22)
        Me.PartNoKryptonTextBox.TabIndex = 16
        '
        'SerialNoKryptonTextBox
        '
        Me.SerialNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "SerialNo", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SerialNoKryptonTextBox.Location = New System.Drawing.Point(591, 273)
        Me.SerialNoKryptonTextBox.Name = "SerialNoKryptonTextBox"
        Me.SerialNoKryptonTextBox.Size = New System.Drawing.Size(334, 22)
        Me.SerialNoKryptonTextBox.TabIndex = 17
        '
        'ProblemKryptonTextBox
        '
        Me.ProblemKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "Problem", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ProblemKryptonTextBox.Location = New System.Drawing.Point(163, 326)
        Me.ProblemKryptonTextBox.Name = "ProblemKryptonTextBox"
        Me.ProblemKryptonTextBox.Size = New System.Drawing.Size(762, 22)
        Me.ProblemKryptonTextBox.TabIndex = 18
        '
        'RemedyKryptonTextBox
        '
        Me.RemedyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "Remedy", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RemedyKryptonTextBox.Location = New System.Drawing.Point(163, 354)
        Me.RemedyKryptonTextBox.Name = "RemedyKryptonTextBox"
        Me.RemedyKryptonTextBox.Size = New System.Drawing.Size(762, 22)
        Me.RemedyKryptonTextBox.TabIndex = 19
        '
        'WorNotesKryptonTextBox
        '
        Me.WorNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "WorNotes", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorNotesKryptonTextBox.Location = New System.Drawing.Point(163, 382)
        Me.WorNotesKryptonTextBox.Name = "WorNotesKryptonTextBox"
        Me.WorNotesKryptonTextBox.Size = New System.Drawing.Size(762, 22)
        Me.WorNotesKryptonTextBox.TabIndex = 20
        '
        'ReceivedByKryptonTextBox
        '
        Me.ReceivedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "ReceivedBy", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReceivedByKryptonTextBox.Location = New System.Drawing.Point(163, 80)
        Me.ReceivedByKryptonTextBox.Name = "ReceivedByKryptonTextBox"
        Me.ReceivedByKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.ReceivedByKryptonTextBox.TabIndex = 5
        '
        'NcWo0KryptonTextBox
        '
        Me.NcWo0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo0", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo0KryptonTextBox.Location = New System.Drawing.Point(163, 427)
        Me.NcWo0KryptonTextBox.Name = "NcWo0KryptonTextBox"
        Me.NcWo0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo0KryptonTextBox.TabIndex = 21
        '
        'NcWo1KryptonTextBox
        '
        Me.NcWo1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo1KryptonTextBox.Location = New System.Drawing.Point(163, 455)
        Me.NcWo1KryptonTextBox.Name = "NcWo1KryptonTextBox"
        Me.NcWo1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo1KryptonTextBox.TabIndex = 22
        '
        'NcWo2KryptonTextBox
        '
        Me.NcWo2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo2KryptonTextBox.Location = New System.Drawing.Point(163, 483)
        Me.NcWo2KryptonTextBox.Name = "NcWo2KryptonTextBox"
        Me.NcWo2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo2KryptonTextBox.TabIndex = 23
        '
        'NcWo3KryptonTextBox
        '
        Me.NcWo3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo3KryptonTextBox.Location = New System.Drawing.Point(163, 511)
        Me.NcWo3KryptonTextBox.Name = "NcWo3KryptonTextBox"
        Me.NcWo3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo3KryptonTextBox.TabIndex = 24
        '
        'NcWo4KryptonTextBox
        '
        Me.NcWo4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo4KryptonTextBox.Location = New System.Drawing.Point(163, 539)
        Me.NcWo4KryptonTextBox.Name = "NcWo4KryptonTextBox"
        Me.NcWo4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo4KryptonTextBox.TabIndex = 25
        '
        'NcWo5KryptonTextBox
        '
        Me.NcWo5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo5KryptonTextBox.Location = New System.Drawing.Point(591, 431)
        Me.NcWo5KryptonTextBox.Name = "NcWo5KryptonTextBox"
        Me.NcWo5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo5KryptonTextBox.TabIndex = 26
        '
        'NcWo6KryptonTextBox
        '
        Me.NcWo6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo6", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo6KryptonTextBox.Location = New System.Drawing.Point(591, 459)
        Me.NcWo6KryptonTextBox.Name = "NcWo6KryptonTextBox"
        Me.NcWo6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo6KryptonTextBox.TabIndex = 27
        '
        'NcWo7KryptonTextBox
        '
        Me.NcWo7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo7", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo7KryptonTextBox.Location = New System.Drawing.Point(591, 487)
        Me.NcWo7KryptonTextBox.Name = "NcWo7KryptonTextBox"
        Me.NcWo7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo7KryptonTextBox.TabIndex = 28
        '
        'NcWo8KryptonTextBox
        '
        Me.NcWo8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo8", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo8KryptonTextBox.Location = New System.Drawing.Point(591, 515)
        Me.NcWo8KryptonTextBox.Name = "NcWo8KryptonTextBox"
        Me.NcWo8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo8KryptonTextBox.TabIndex = 29
        '
        'NcWo9KryptonTextBox
        '
        Me.NcWo9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "NcWo9", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcWo9KryptonTextBox.Location = New System.Drawing.Point(591, 543)
        Me.NcWo9KryptonTextBox.Name = "NcWo9KryptonTextBox"
        Me.NcWo9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcWo9KryptonTextBox.TabIndex = 30
        '
        'key
        '
        Me.key.Controls.Add(Me.WoIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(813, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(127, 37)
        Me.key.TabIndex = 60
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.WoTypeKryptonTextBox)
        Me.readonly1.Controls.Add(Me.WorStatusKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(811, 51)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(128, 62)
        Me.readonly1.TabIndex = 61
        '
        'ARLink
        '
        Me.ARLink.AutoSize = True
        Me.ARLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ARLink.BackColor = System.Drawing.Color.Transparent
        Me.ARLink.DescriptionLabel = Me.Label2
        Me.ARLink.DescriptionTextBox = Nothing
        Me.ARLink.LinkLabel = Nothing
        Me.ARLink.LinkSourceCode = "EMP"
        Me.ARLink.LinkTextBox = Me.ReceivedByKryptonTextBox
        Me.ARLink.Location = New System.Drawing.Point(285, 81)
        Me.ARLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ARLink.Name = "ARLink"
        Me.ARLink.Prompt = "Select Asset Code"
        Me.ARLink.Size = New System.Drawing.Size(29, 20)
        Me.ARLink.TabIndex = 62
        Me.ARLink.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(316, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 25)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CL"
        Me.QueryLink1.LinkTextBox = Me.ClientIdKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(285, 108)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Asset Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 64
        Me.QueryLink1.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CNT"
        Me.QueryLink2.LinkTextBox = Me.ContactIdKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(285, 138)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Asset Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 62
        Me.QueryLink2.TabStop = False
        '
        'labA0
        '
        Me.labA0.Location = New System.Drawing.Point(296, 427)
        Me.labA0.Name = "lbA0"
        Me.labA0.Size = New System.Drawing.Size(149, 25)
        Me.labA0.TabIndex = 83
        Me.labA0.Text = "..."
        '
        'T0Link
        '
        Me.T0Link.AutoSize = True
        Me.T0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T0Link.BackColor = System.Drawing.Color.Transparent
        Me.T0Link.DescriptionLabel = Me.labA0
        Me.T0Link.DescriptionTextBox = Nothing
        Me.T0Link.LinkLabel = Me.NcWo0Label
        Me.T0Link.LinkSourceCode = ""
        Me.T0Link.LinkTextBox = Me.NcWo0KryptonTextBox
        Me.T0Link.Location = New System.Drawing.Point(270, 427)
        Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T0Link.Name = "T0Link"
        Me.T0Link.Prompt = "Select - Analysis Code"
        Me.T0Link.Size = New System.Drawing.Size(29, 26)
        Me.T0Link.TabIndex = 82
        Me.T0Link.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(296, 455)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel3.TabIndex = 85
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Me.NcWo1Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.NcWo1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(270, 455)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select - Analysis Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 84
        Me.QueryLink3.TabStop = False
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Me.NcWo2Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.NcWo2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(270, 483)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select - Analysis Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink4.TabIndex = 84
        Me.QueryLink4.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(296, 483)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel4.TabIndex = 85
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Me.NcWo3Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.NcWo3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(270, 511)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select - Analysis Code"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink5.TabIndex = 84
        Me.QueryLink5.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(296, 511)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel5.TabIndex = 85
        Me.KryptonLabel5.Text = "..."
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Me.NcWo4Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.NcWo4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(270, 539)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select - Analysis Code"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink6.TabIndex = 84
        Me.QueryLink6.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(296, 539)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel6.TabIndex = 85
        Me.KryptonLabel6.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Me.NcWo5Label
        Me.QueryLink7.LinkSourceCode = ""
        Me.QueryLink7.LinkTextBox = Me.NcWo5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(698, 431)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select - Analysis Code"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink7.TabIndex = 82
        Me.QueryLink7.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(724, 431)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(201, 25)
        Me.KryptonLabel7.TabIndex = 83
        Me.KryptonLabel7.Text = "..."
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Me.NcWo6Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.NcWo6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(698, 459)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select - Analysis Code"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink8.TabIndex = 84
        Me.QueryLink8.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(724, 459)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(201, 25)
        Me.KryptonLabel8.TabIndex = 85
        Me.KryptonLabel8.Text = "..."
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Me.NcWo7Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.NcWo7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(698, 487)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select - Analysis Code"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink9.TabIndex = 84
        Me.QueryLink9.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(724, 487)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(201, 25)
        Me.KryptonLabel9.TabIndex = 85
        Me.KryptonLabel9.Text = "..."
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Me.NcWo8Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.NcWo8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(698, 515)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select - Analysis Code"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink10.TabIndex = 84
        Me.QueryLink10.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(724, 515)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(201, 25)
        Me.KryptonLabel10.TabIndex = 85
        Me.KryptonLabel10.Text = "..."
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Me.NcWo9Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.NcWo9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(698, 543)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select - Analysis Code"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink11.TabIndex = 84
        Me.QueryLink11.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(724, 543)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(201, 25)
        Me.KryptonLabel11.TabIndex = 85
        Me.KryptonLabel11.Text = "..."
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.WoDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(555, 15)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 86
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.WoDueDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(555, 43)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 86
        Me.CalendarLink2.TabStop = False
        '
        'EQLink
        '
        Me.EQLink.AutoSize = True
        Me.EQLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.EQLink.BackColor = System.Drawing.Color.Transparent
        Me.EQLink.DescriptionLabel = Nothing
        Me.EQLink.DescriptionTextBox = Nothing
        Me.EQLink.LinkLabel = Nothing
        Me.EQLink.LinkSourceCode = "IR"
        Me.EQLink.LinkTextBox = Me.EquCodeKryptonTextBox
        Me.EQLink.Location = New System.Drawing.Point(285, 246)
        Me.EQLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EQLink.Name = "EquLink"
        Me.EQLink.Prompt = "Select Asset Code"
        Me.EQLink.Size = New System.Drawing.Size(22, 20)
        Me.EQLink.TabIndex = 87
        Me.EQLink.TabStop = False
        '
        'ContactNameTextBox
        '
        Me.ContactNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "ContactName", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContactNameTextBox.Location = New System.Drawing.Point(314, 136)
        Me.ContactNameTextBox.Name = "ContactNameTextBox"
        Me.ContactNameTextBox.Size = New System.Drawing.Size(353, 22)
        Me.ContactNameTextBox.TabIndex = 9
        '
        'AddressTextBox
        '
        Me.AddressTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "Address", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AddressTextBox.Location = New System.Drawing.Point(163, 164)
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.Size = New System.Drawing.Size(353, 26)
        Me.AddressTextBox.TabIndex = 10
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Location = New System.Drawing.Point(15, 167)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(64, 19)
        Me.AddressLabel.TabIndex = 17
        Me.AddressLabel.Text = "Address:"
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Location = New System.Drawing.Point(15, 196)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(64, 19)
        Me.EmailLabel.TabIndex = 17
        Me.EmailLabel.Text = "Email:"
        '
        'EmailTextBox
        '
        Me.EmailTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "Email", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmailTextBox.Location = New System.Drawing.Point(163, 196)
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(353, 28)
        Me.EmailTextBox.TabIndex = 11
        '
        'MobileTextBox
        '
        Me.MobileTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "Mobile", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MobileTextBox.Location = New System.Drawing.Point(749, 164)
        Me.MobileTextBox.Name = "MobileTextBox"
        Me.MobileTextBox.Size = New System.Drawing.Size(176, 26)
        Me.MobileTextBox.TabIndex = 12
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOBindingSource, "Phone", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PhoneTextBox.Location = New System.Drawing.Point(749, 196)
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(176, 28)
        Me.PhoneTextBox.TabIndex = 13
        '
        'MobileLabel
        '
        Me.MobileLabel.AutoSize = True
        Me.MobileLabel.Location = New System.Drawing.Point(576, 167)
        Me.MobileLabel.Name = "MobileLabel"
        Me.MobileLabel.Size = New System.Drawing.Size(68, 19)
        Me.MobileLabel.TabIndex = 2
        Me.MobileLabel.Text = "Mobile:"
        '
        'PhoneLabel
        '
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Location = New System.Drawing.Point(576, 196)
        Me.PhoneLabel.Name = "PhoneLabel"
        Me.PhoneLabel.Size = New System.Drawing.Size(68, 19)
        Me.PhoneLabel.TabIndex = 2
        Me.PhoneLabel.Text = "Phone:"
        '
        'WOUI
        '
        Me.Size = New System.Drawing.Size(967, 657)
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.WOBindingSource, System.ComponentModel.ISupportInitialize).EndInit
        Me.key.ResumeLayout(false)
        Me.readonly1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents WoIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WOBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ReferenceNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WorStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoDueTimeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoDueDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoTimeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EquCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ContactIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ClientNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ClientIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RemedyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ProblemKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SerialNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EquDescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReceivedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WorNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcWo0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ARLink As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents T0Link As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents EQLink As velvatix.UI.QueryLink
    Friend WithEvents NcWo9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcWo0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReceivedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorNotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RemedyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProblemLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SerialNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EquCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContactIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ClientIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoDueDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReferenceNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContactNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PhoneLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MobileLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PhoneTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MobileTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmailTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AddressLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AddressTextBox As Gizmox.WebGUI.Forms.TextBox
End Class
End Namespace
