Imports velvatix
Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EEVUI
    Inherits UIGenPart

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EventDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LockedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv0Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv1Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv2Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv3Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv4Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv5Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv6Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv7Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv8Label = New Gizmox.WebGUI.Forms.Label()
        Me.NcEv9Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WrkLocationLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue0Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue6Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue7Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue8Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvValue9Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDate5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvDesc5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IssuedDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EffectiveDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.EventTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.EEVBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IssuedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EffectiveDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.EventTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.WrkLocationKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EventDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvValue9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcEv9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.CalendarLink5 = New velvatix.UI.CalendarLink()
        Me.CalendarLink6 = New velvatix.UI.CalendarLink()
        Me.CalendarLink7 = New velvatix.UI.CalendarLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc0 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkNc9 = New velvatix.UI.QueryLink()
        Me.LockedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink8 = New velvatix.UI.CalendarLink()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkEventType = New velvatix.UI.QueryLink()
        Me.AssetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EEVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.readonly2.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.Label2)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.AssetCodeTextBox)
        Me.WP.Controls.Add(Me.AssetCodeLabel)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.LockedLabel)
        Me.WP.Controls.Add(Me.EvDesc5Label)
        Me.WP.Controls.Add(Me.EvDesc5KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDesc4Label)
        Me.WP.Controls.Add(Me.EvDesc4KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDesc3Label)
        Me.WP.Controls.Add(Me.EvDesc3KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDesc2Label)
        Me.WP.Controls.Add(Me.EvDesc2KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDesc1Label)
        Me.WP.Controls.Add(Me.EvDesc1KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDate5Label)
        Me.WP.Controls.Add(Me.EvDate5KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDate4Label)
        Me.WP.Controls.Add(Me.EvDate4KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDate3Label)
        Me.WP.Controls.Add(Me.EvDate3KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDate2Label)
        Me.WP.Controls.Add(Me.EvDate2KryptonTextBox)
        Me.WP.Controls.Add(Me.EvDate1Label)
        Me.WP.Controls.Add(Me.EvDate1KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv9Label)
        Me.WP.Controls.Add(Me.NcEv9KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv8Label)
        Me.WP.Controls.Add(Me.NcEv8KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv7Label)
        Me.WP.Controls.Add(Me.NcEv7KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv6Label)
        Me.WP.Controls.Add(Me.NcEv6KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv5Label)
        Me.WP.Controls.Add(Me.NcEv5KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv4Label)
        Me.WP.Controls.Add(Me.NcEv4KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv3Label)
        Me.WP.Controls.Add(Me.NcEv3KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv2Label)
        Me.WP.Controls.Add(Me.NcEv2KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv1Label)
        Me.WP.Controls.Add(Me.NcEv1KryptonTextBox)
        Me.WP.Controls.Add(Me.NcEv0Label)
        Me.WP.Controls.Add(Me.NcEv0KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue9Label)
        Me.WP.Controls.Add(Me.EvValue9KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue8Label)
        Me.WP.Controls.Add(Me.EvValue8KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue7Label)
        Me.WP.Controls.Add(Me.EvValue7KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue6Label)
        Me.WP.Controls.Add(Me.EvValue6KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue5Label)
        Me.WP.Controls.Add(Me.EvValue5KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue4Label)
        Me.WP.Controls.Add(Me.EvValue4KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue3Label)
        Me.WP.Controls.Add(Me.EvValue3KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue2Label)
        Me.WP.Controls.Add(Me.EvValue2KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue1Label)
        Me.WP.Controls.Add(Me.EvValue1KryptonTextBox)
        Me.WP.Controls.Add(Me.EvValue0Label)
        Me.WP.Controls.Add(Me.EvValue0KryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.WrkLocationLabel)
        Me.WP.Controls.Add(Me.WrkLocationKryptonTextBox)
        Me.WP.Controls.Add(Me.DocNoLabel)
        Me.WP.Controls.Add(Me.DocNoKryptonTextBox)
        Me.WP.Controls.Add(Me.EventDateLabel)
        Me.WP.Controls.Add(Me.EventDateKryptonTextBox)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Controls.Add(Me.EventTypeLabel)
        Me.WP.Controls.Add(Me.EventTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.lnkNc9)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.lnkNc8)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.lnkNc7)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.lnkNc6)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.lnkNc5)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.lnkNc4)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.lnkNc3)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.lnkNc2)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.lnkNc1)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.lnkNc0)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.lnkEventType)
        Me.WP.Controls.Add(Me.KryptonLabel13)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.CalendarLink7)
        Me.WP.Controls.Add(Me.CalendarLink6)
        Me.WP.Controls.Add(Me.CalendarLink5)
        Me.WP.Controls.Add(Me.CalendarLink4)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink8)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.EffectiveDateLabel)
        Me.WP.Controls.Add(Me.EffectiveDateKryptonTextBox)
        Me.WP.Controls.Add(Me.IssuedDateLabel)
        Me.WP.Controls.Add(Me.IssuedDateKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(972, 668)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(974, 745)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNoLabel
        '
        Me.LineNoLabel.Location = New System.Drawing.Point(473, 16)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(100, 23)
        Me.LineNoLabel.TabIndex = 174
        Me.LineNoLabel.Text = "Line No:"
        '
        'EventDateLabel
        '
        Me.EventDateLabel.Location = New System.Drawing.Point(17, 72)
        Me.EventDateLabel.Name = "EventDateLabel"
        Me.EventDateLabel.Size = New System.Drawing.Size(100, 23)
        Me.EventDateLabel.TabIndex = 174
        Me.EventDateLabel.Text = "Event Date:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(17, 128)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(100, 23)
        Me.DescriptnLabel.TabIndex = 177
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'LockedLabel
        '
        Me.LockedLabel.Location = New System.Drawing.Point(473, 72)
        Me.LockedLabel.Name = "LockedLabel"
        Me.LockedLabel.Size = New System.Drawing.Size(100, 23)
        Me.LockedLabel.TabIndex = 209
        Me.LockedLabel.Text = "Locked:"
        '
        'NcEv0Label
        '
        Me.NcEv0Label.Location = New System.Drawing.Point(324, 223)
        Me.NcEv0Label.Name = "NcEv0Label"
        Me.NcEv0Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv0Label.TabIndex = 188
        Me.NcEv0Label.Text = "Nc Ev0:"
        '
        'NcEv1Label
        '
        Me.NcEv1Label.Location = New System.Drawing.Point(324, 251)
        Me.NcEv1Label.Name = "NcEv1Label"
        Me.NcEv1Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv1Label.TabIndex = 189
        Me.NcEv1Label.Text = "Nc Ev1:"
        '
        'NcEv2Label
        '
        Me.NcEv2Label.Location = New System.Drawing.Point(324, 279)
        Me.NcEv2Label.Name = "NcEv2Label"
        Me.NcEv2Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv2Label.TabIndex = 190
        Me.NcEv2Label.Text = "Nc Ev2:"
        '
        'NcEv3Label
        '
        Me.NcEv3Label.Location = New System.Drawing.Point(324, 307)
        Me.NcEv3Label.Name = "NcEv3Label"
        Me.NcEv3Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv3Label.TabIndex = 191
        Me.NcEv3Label.Text = "Nc Ev3:"
        '
        'NcEv4Label
        '
        Me.NcEv4Label.Location = New System.Drawing.Point(324, 335)
        Me.NcEv4Label.Name = "NcEv4Label"
        Me.NcEv4Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv4Label.TabIndex = 192
        Me.NcEv4Label.Text = "Nc Ev4:"
        '
        'NcEv5Label
        '
        Me.NcEv5Label.Location = New System.Drawing.Point(324, 363)
        Me.NcEv5Label.Name = "NcEv5Label"
        Me.NcEv5Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv5Label.TabIndex = 193
        Me.NcEv5Label.Text = "Nc Ev5:"
        '
        'NcEv6Label
        '
        Me.NcEv6Label.Location = New System.Drawing.Point(324, 391)
        Me.NcEv6Label.Name = "NcEv6Label"
        Me.NcEv6Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv6Label.TabIndex = 194
        Me.NcEv6Label.Text = "Nc Ev6:"
        '
        'NcEv7Label
        '
        Me.NcEv7Label.Location = New System.Drawing.Point(324, 419)
        Me.NcEv7Label.Name = "NcEv7Label"
        Me.NcEv7Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv7Label.TabIndex = 195
        Me.NcEv7Label.Text = "Nc Ev7:"
        '
        'NcEv8Label
        '
        Me.NcEv8Label.Location = New System.Drawing.Point(324, 447)
        Me.NcEv8Label.Name = "NcEv8Label"
        Me.NcEv8Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv8Label.TabIndex = 196
        Me.NcEv8Label.Text = "Nc Ev8:"
        '
        'NcEv9Label
        '
        Me.NcEv9Label.Location = New System.Drawing.Point(324, 475)
        Me.NcEv9Label.Name = "NcEv9Label"
        Me.NcEv9Label.Size = New System.Drawing.Size(100, 23)
        Me.NcEv9Label.TabIndex = 197
        Me.NcEv9Label.Text = "Nc Ev9:"
        '
        'DocNoLabel
        '
        Me.DocNoLabel.Location = New System.Drawing.Point(17, 172)
        Me.DocNoLabel.Name = "DocNoLabel"
        Me.DocNoLabel.Size = New System.Drawing.Size(100, 23)
        Me.DocNoLabel.TabIndex = 175
        Me.DocNoLabel.Text = "Doc No:"
        '
        'WrkLocationLabel
        '
        Me.WrkLocationLabel.Location = New System.Drawing.Point(473, 44)
        Me.WrkLocationLabel.Name = "WrkLocationLabel"
        Me.WrkLocationLabel.Size = New System.Drawing.Size(100, 23)
        Me.WrkLocationLabel.TabIndex = 176
        Me.WrkLocationLabel.Text = "Wrk Location:"
        '
        'EvValue0Label
        '
        Me.EvValue0Label.Location = New System.Drawing.Point(17, 223)
        Me.EvValue0Label.Name = "EvValue0Label"
        Me.EvValue0Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue0Label.TabIndex = 178
        Me.EvValue0Label.Text = "Ev Value0:"
        '
        'EvValue1Label
        '
        Me.EvValue1Label.Location = New System.Drawing.Point(17, 251)
        Me.EvValue1Label.Name = "EvValue1Label"
        Me.EvValue1Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue1Label.TabIndex = 179
        Me.EvValue1Label.Text = "Ev Value1:"
        '
        'EvValue2Label
        '
        Me.EvValue2Label.Location = New System.Drawing.Point(17, 279)
        Me.EvValue2Label.Name = "EvValue2Label"
        Me.EvValue2Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue2Label.TabIndex = 180
        Me.EvValue2Label.Text = "Ev Value2:"
        '
        'EvValue3Label
        '
        Me.EvValue3Label.Location = New System.Drawing.Point(17, 307)
        Me.EvValue3Label.Name = "EvValue3Label"
        Me.EvValue3Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue3Label.TabIndex = 181
        Me.EvValue3Label.Text = "Ev Value3:"
        '
        'EvValue4Label
        '
        Me.EvValue4Label.Location = New System.Drawing.Point(17, 335)
        Me.EvValue4Label.Name = "EvValue4Label"
        Me.EvValue4Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue4Label.TabIndex = 182
        Me.EvValue4Label.Text = "Ev Value4:"
        '
        'EvValue5Label
        '
        Me.EvValue5Label.Location = New System.Drawing.Point(17, 363)
        Me.EvValue5Label.Name = "EvValue5Label"
        Me.EvValue5Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue5Label.TabIndex = 183
        Me.EvValue5Label.Text = "Ev Value5:"
        '
        'EvValue6Label
        '
        Me.EvValue6Label.Location = New System.Drawing.Point(17, 391)
        Me.EvValue6Label.Name = "EvValue6Label"
        Me.EvValue6Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue6Label.TabIndex = 184
        Me.EvValue6Label.Text = "Ev Value6:"
        '
        'EvValue7Label
        '
        Me.EvValue7Label.Location = New System.Drawing.Point(17, 419)
        Me.EvValue7Label.Name = "EvValue7Label"
        Me.EvValue7Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue7Label.TabIndex = 185
        Me.EvValue7Label.Text = "Ev Value7:"
        '
        'EvValue8Label
        '
        Me.EvValue8Label.Location = New System.Drawing.Point(17, 447)
        Me.EvValue8Label.Name = "EvValue8Label"
        Me.EvValue8Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue8Label.TabIndex = 186
        Me.EvValue8Label.Text = "Ev Value8:"
        '
        'EvValue9Label
        '
        Me.EvValue9Label.Location = New System.Drawing.Point(17, 475)
        Me.EvValue9Label.Name = "EvValue9Label"
        Me.EvValue9Label.Size = New System.Drawing.Size(100, 23)
        Me.EvValue9Label.TabIndex = 187
        Me.EvValue9Label.Text = "Ev Value9:"
        '
        'EvDate1Label
        '
        Me.EvDate1Label.Location = New System.Drawing.Point(17, 515)
        Me.EvDate1Label.Name = "EvDate1Label"
        Me.EvDate1Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDate1Label.TabIndex = 198
        Me.EvDate1Label.Text = "Ev Date1:"
        '
        'EvDate2Label
        '
        Me.EvDate2Label.Location = New System.Drawing.Point(17, 543)
        Me.EvDate2Label.Name = "EvDate2Label"
        Me.EvDate2Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDate2Label.TabIndex = 199
        Me.EvDate2Label.Text = "Ev Date2:"
        '
        'EvDate3Label
        '
        Me.EvDate3Label.Location = New System.Drawing.Point(17, 571)
        Me.EvDate3Label.Name = "EvDate3Label"
        Me.EvDate3Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDate3Label.TabIndex = 200
        Me.EvDate3Label.Text = "Ev Date3:"
        '
        'EvDate4Label
        '
        Me.EvDate4Label.Location = New System.Drawing.Point(17, 599)
        Me.EvDate4Label.Name = "EvDate4Label"
        Me.EvDate4Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDate4Label.TabIndex = 201
        Me.EvDate4Label.Text = "Ev Date4:"
        '
        'EvDate5Label
        '
        Me.EvDate5Label.Location = New System.Drawing.Point(17, 627)
        Me.EvDate5Label.Name = "EvDate5Label"
        Me.EvDate5Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDate5Label.TabIndex = 202
        Me.EvDate5Label.Text = "Ev Date5:"
        '
        'EvDesc1Label
        '
        Me.EvDesc1Label.Location = New System.Drawing.Point(324, 515)
        Me.EvDesc1Label.Name = "EvDesc1Label"
        Me.EvDesc1Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDesc1Label.TabIndex = 203
        Me.EvDesc1Label.Text = "Ev Desc1:"
        '
        'EvDesc2Label
        '
        Me.EvDesc2Label.Location = New System.Drawing.Point(324, 543)
        Me.EvDesc2Label.Name = "EvDesc2Label"
        Me.EvDesc2Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDesc2Label.TabIndex = 204
        Me.EvDesc2Label.Text = "Ev Desc2:"
        '
        'EvDesc3Label
        '
        Me.EvDesc3Label.Location = New System.Drawing.Point(324, 571)
        Me.EvDesc3Label.Name = "EvDesc3Label"
        Me.EvDesc3Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDesc3Label.TabIndex = 205
        Me.EvDesc3Label.Text = "Ev Desc3:"
        '
        'EvDesc4Label
        '
        Me.EvDesc4Label.Location = New System.Drawing.Point(324, 599)
        Me.EvDesc4Label.Name = "EvDesc4Label"
        Me.EvDesc4Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDesc4Label.TabIndex = 206
        Me.EvDesc4Label.Text = "Ev Desc4:"
        '
        'EvDesc5Label
        '
        Me.EvDesc5Label.Location = New System.Drawing.Point(324, 627)
        Me.EvDesc5Label.Name = "EvDesc5Label"
        Me.EvDesc5Label.Size = New System.Drawing.Size(100, 23)
        Me.EvDesc5Label.TabIndex = 207
        Me.EvDesc5Label.Text = "Ev Desc5:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(17, 44)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(100, 23)
        Me.EmplCodeLabel.TabIndex = 2
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'IssuedDateLabel
        '
        Me.IssuedDateLabel.Location = New System.Drawing.Point(324, 166)
        Me.IssuedDateLabel.Name = "IssuedDateLabel"
        Me.IssuedDateLabel.Size = New System.Drawing.Size(100, 23)
        Me.IssuedDateLabel.TabIndex = 6
        Me.IssuedDateLabel.Text = "Issued Date:"
        '
        'EffectiveDateLabel
        '
        Me.EffectiveDateLabel.Location = New System.Drawing.Point(562, 166)
        Me.EffectiveDateLabel.Name = "EffectiveDateLabel"
        Me.EffectiveDateLabel.Size = New System.Drawing.Size(100, 23)
        Me.EffectiveDateLabel.TabIndex = 8
        Me.EffectiveDateLabel.Text = "Effective Date:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(17, 194)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(100, 23)
        Me.NotesLabel.TabIndex = 14
        Me.NotesLabel.Text = "Notes:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(300, 47)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel12.TabIndex = 173
        Me.KryptonLabel12.Text = "..."
        '
        'EventTypeLabel
        '
        Me.EventTypeLabel.Location = New System.Drawing.Point(17, 15)
        Me.EventTypeLabel.Name = "EventTypeLabel"
        Me.EventTypeLabel.Size = New System.Drawing.Size(100, 23)
        Me.EventTypeLabel.TabIndex = 174
        Me.EventTypeLabel.Text = "Event Type:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(786, 47)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel1.TabIndex = 173
        Me.KryptonLabel1.Text = "..."
        '
        'EEVBindingSource
        '
        Me.EEVBindingSource.DataSource = GetType(Global.velvatix.BO.HR.EEV)
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EmplCode", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(175, 44)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 2
        '
        'IssuedDateKryptonTextBox
        '
        Me.IssuedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "IssuedDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IssuedDateKryptonTextBox.Location = New System.Drawing.Point(431, 163)
        Me.IssuedDateKryptonTextBox.Name = "IssuedDateKryptonTextBox"
        Me.IssuedDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IssuedDateKryptonTextBox.TabIndex = 9
        Me.IssuedDateKryptonTextBox.Tag = ""
        '
        'EffectiveDateKryptonTextBox
        '
        Me.EffectiveDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EffectiveDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EffectiveDateKryptonTextBox.Location = New System.Drawing.Point(665, 163)
        Me.EffectiveDateKryptonTextBox.Name = "EffectiveDateKryptonTextBox"
        Me.EffectiveDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EffectiveDateKryptonTextBox.TabIndex = 10
        Me.EffectiveDateKryptonTextBox.Tag = ""
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "Notes", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(175, 194)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(590, 22)
        Me.NotesKryptonTextBox.TabIndex = 9
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.LineNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(629, 7)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(157, 32)
        Me.readonly1.TabIndex = 1
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "LineNo", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(28, 3)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 0
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.IssuedDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(531, 163)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 170
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.EffectiveDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(765, 163)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 170
        Me.CalendarLink1.TabStop = False
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(279, 44)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 174
        '
        'EventTypeKryptonTextBox
        '
        Me.EventTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EventType", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventTypeKryptonTextBox.Location = New System.Drawing.Point(175, 12)
        Me.EventTypeKryptonTextBox.MaxLength = 10
        Me.EventTypeKryptonTextBox.Name = "EventTypeKryptonTextBox"
        Me.EventTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EventTypeKryptonTextBox.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "WLO"
        Me.QueryLink1.LinkTextBox = Me.WrkLocationKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(762, 44)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(20, 23)
        Me.QueryLink1.TabIndex = 174
        '
        'WrkLocationKryptonTextBox
        '
        Me.WrkLocationKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "WrkLocation", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WrkLocationKryptonTextBox.Location = New System.Drawing.Point(657, 44)
        Me.WrkLocationKryptonTextBox.Name = "WrkLocationKryptonTextBox"
        Me.WrkLocationKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WrkLocationKryptonTextBox.TabIndex = 3
        '
        'EventDateKryptonTextBox
        '
        Me.EventDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EventDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventDateKryptonTextBox.Location = New System.Drawing.Point(175, 72)
        Me.EventDateKryptonTextBox.Name = "EventDateKryptonTextBox"
        Me.EventDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EventDateKryptonTextBox.TabIndex = 4
        Me.EventDateKryptonTextBox.Tag = ""
        '
        'DocNoKryptonTextBox
        '
        Me.DocNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "DocNo", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNoKryptonTextBox.Location = New System.Drawing.Point(175, 166)
        Me.DocNoKryptonTextBox.Name = "DocNoKryptonTextBox"
        Me.DocNoKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.DocNoKryptonTextBox.TabIndex = 8
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "Descriptn", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(175, 128)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(590, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 7
        '
        'EvValue0KryptonTextBox
        '
        Me.EvValue0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue0", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue0KryptonTextBox.Location = New System.Drawing.Point(175, 223)
        Me.EvValue0KryptonTextBox.Name = "EvValue0KryptonTextBox"
        Me.EvValue0KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue0KryptonTextBox.TabIndex = 11
        '
        'EvValue1KryptonTextBox
        '
        Me.EvValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue1", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue1KryptonTextBox.Location = New System.Drawing.Point(175, 251)
        Me.EvValue1KryptonTextBox.Name = "EvValue1KryptonTextBox"
        Me.EvValue1KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue1KryptonTextBox.TabIndex = 12
        '
        'EvValue2KryptonTextBox
        '
        Me.EvValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue2", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue2KryptonTextBox.Location = New System.Drawing.Point(175, 279)
        Me.EvValue2KryptonTextBox.Name = "EvValue2KryptonTextBox"
        Me.EvValue2KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue2KryptonTextBox.TabIndex = 13
        '
        'EvValue3KryptonTextBox
        '
        Me.EvValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue3", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue3KryptonTextBox.Location = New System.Drawing.Point(175, 307)
        Me.EvValue3KryptonTextBox.Name = "EvValue3KryptonTextBox"
        Me.EvValue3KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue3KryptonTextBox.TabIndex = 14
        '
        'EvValue4KryptonTextBox
        '
        Me.EvValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue4", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue4KryptonTextBox.Location = New System.Drawing.Point(175, 335)
        Me.EvValue4KryptonTextBox.Name = "EvValue4KryptonTextBox"
        Me.EvValue4KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue4KryptonTextBox.TabIndex = 15
        '
        'EvValue5KryptonTextBox
        '
        Me.EvValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue5", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue5KryptonTextBox.Location = New System.Drawing.Point(175, 363)
        Me.EvValue5KryptonTextBox.Name = "EvValue5KryptonTextBox"
        Me.EvValue5KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue5KryptonTextBox.TabIndex = 16
        '
        'EvValue6KryptonTextBox
        '
        Me.EvValue6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue6", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue6KryptonTextBox.Location = New System.Drawing.Point(175, 391)
        Me.EvValue6KryptonTextBox.Name = "EvValue6KryptonTextBox"
        Me.EvValue6KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue6KryptonTextBox.TabIndex = 17
        '
        'EvValue7KryptonTextBox
        '
        Me.EvValue7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue7", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue7KryptonTextBox.Location = New System.Drawing.Point(175, 419)
        Me.EvValue7KryptonTextBox.Name = "EvValue7KryptonTextBox"
        Me.EvValue7KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue7KryptonTextBox.TabIndex = 18
        '
        'EvValue8KryptonTextBox
        '
        Me.EvValue8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue8", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue8KryptonTextBox.Location = New System.Drawing.Point(175, 447)
        Me.EvValue8KryptonTextBox.Name = "EvValue8KryptonTextBox"
        Me.EvValue8KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue8KryptonTextBox.TabIndex = 19
        '
        'EvValue9KryptonTextBox
        '
        Me.EvValue9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvValue9", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvValue9KryptonTextBox.Location = New System.Drawing.Point(175, 475)
        Me.EvValue9KryptonTextBox.Name = "EvValue9KryptonTextBox"
        Me.EvValue9KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EvValue9KryptonTextBox.TabIndex = 20
        '
        'NcEv0KryptonTextBox
        '
        Me.NcEv0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv0", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv0KryptonTextBox.Location = New System.Drawing.Point(493, 223)
        Me.NcEv0KryptonTextBox.Name = "NcEv0KryptonTextBox"
        Me.NcEv0KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv0KryptonTextBox.TabIndex = 21
        '
        'NcEv1KryptonTextBox
        '
        Me.NcEv1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv1", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv1KryptonTextBox.Location = New System.Drawing.Point(493, 251)
        Me.NcEv1KryptonTextBox.Name = "NcEv1KryptonTextBox"
        Me.NcEv1KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv1KryptonTextBox.TabIndex = 22
        '
        'NcEv2KryptonTextBox
        '
        Me.NcEv2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv2", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv2KryptonTextBox.Location = New System.Drawing.Point(493, 279)
        Me.NcEv2KryptonTextBox.Name = "NcEv2KryptonTextBox"
        Me.NcEv2KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv2KryptonTextBox.TabIndex = 23
        '
        'NcEv3KryptonTextBox
        '
        Me.NcEv3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv3", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv3KryptonTextBox.Location = New System.Drawing.Point(493, 307)
        Me.NcEv3KryptonTextBox.Name = "NcEv3KryptonTextBox"
        Me.NcEv3KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv3KryptonTextBox.TabIndex = 24
        '
        'NcEv4KryptonTextBox
        '
        Me.NcEv4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv4", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv4KryptonTextBox.Location = New System.Drawing.Point(493, 335)
        Me.NcEv4KryptonTextBox.Name = "NcEv4KryptonTextBox"
        Me.NcEv4KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv4KryptonTextBox.TabIndex = 25
        '
        'NcEv5KryptonTextBox
        '
        Me.NcEv5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv5", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv5KryptonTextBox.Location = New System.Drawing.Point(493, 363)
        Me.NcEv5KryptonTextBox.Name = "NcEv5KryptonTextBox"
        Me.NcEv5KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv5KryptonTextBox.TabIndex = 26
        '
        'NcEv6KryptonTextBox
        '
        Me.NcEv6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv6", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv6KryptonTextBox.Location = New System.Drawing.Point(493, 391)
        Me.NcEv6KryptonTextBox.Name = "NcEv6KryptonTextBox"
        Me.NcEv6KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv6KryptonTextBox.TabIndex = 27
        '
        'NcEv7KryptonTextBox
        '
        Me.NcEv7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv7", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv7KryptonTextBox.Location = New System.Drawing.Point(493, 419)
        Me.NcEv7KryptonTextBox.Name = "NcEv7KryptonTextBox"
        Me.NcEv7KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv7KryptonTextBox.TabIndex = 28
        '
        'NcEv8KryptonTextBox
        '
        Me.NcEv8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv8", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv8KryptonTextBox.Location = New System.Drawing.Point(493, 447)
        Me.NcEv8KryptonTextBox.Name = "NcEv8KryptonTextBox"
        Me.NcEv8KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv8KryptonTextBox.TabIndex = 29
        '
        'NcEv9KryptonTextBox
        '
        Me.NcEv9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "NcEv9", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcEv9KryptonTextBox.Location = New System.Drawing.Point(493, 475)
        Me.NcEv9KryptonTextBox.Name = "NcEv9KryptonTextBox"
        Me.NcEv9KryptonTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NcEv9KryptonTextBox.TabIndex = 30
        '
        'EvDate1KryptonTextBox
        '
        Me.EvDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDate1", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDate1KryptonTextBox.Location = New System.Drawing.Point(175, 515)
        Me.EvDate1KryptonTextBox.Name = "EvDate1KryptonTextBox"
        Me.EvDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvDate1KryptonTextBox.TabIndex = 31
        Me.EvDate1KryptonTextBox.Tag = ""
        '
        'EvDate2KryptonTextBox
        '
        Me.EvDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDate2", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDate2KryptonTextBox.Location = New System.Drawing.Point(175, 543)
        Me.EvDate2KryptonTextBox.Name = "EvDate2KryptonTextBox"
        Me.EvDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvDate2KryptonTextBox.TabIndex = 32
        Me.EvDate2KryptonTextBox.Tag = ""
        '
        'EvDate3KryptonTextBox
        '
        Me.EvDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDate3", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDate3KryptonTextBox.Location = New System.Drawing.Point(175, 571)
        Me.EvDate3KryptonTextBox.Name = "EvDate3KryptonTextBox"
        Me.EvDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvDate3KryptonTextBox.TabIndex = 33
        Me.EvDate3KryptonTextBox.Tag = ""
        '
        'EvDate4KryptonTextBox
        '
        Me.EvDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDate4", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDate4KryptonTextBox.Location = New System.Drawing.Point(175, 599)
        Me.EvDate4KryptonTextBox.Name = "EvDate4KryptonTextBox"
        Me.EvDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvDate4KryptonTextBox.TabIndex = 34
        Me.EvDate4KryptonTextBox.Tag = ""
        '
        'EvDate5KryptonTextBox
        '
        Me.EvDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDate5", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDate5KryptonTextBox.Location = New System.Drawing.Point(175, 627)
        Me.EvDate5KryptonTextBox.Name = "EvDate5KryptonTextBox"
        Me.EvDate5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvDate5KryptonTextBox.TabIndex = 35
        Me.EvDate5KryptonTextBox.Tag = ""
        '
        'EvDesc1KryptonTextBox
        '
        Me.EvDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDesc1", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDesc1KryptonTextBox.Location = New System.Drawing.Point(493, 515)
        Me.EvDesc1KryptonTextBox.Name = "EvDesc1KryptonTextBox"
        Me.EvDesc1KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.EvDesc1KryptonTextBox.TabIndex = 36
        '
        'EvDesc2KryptonTextBox
        '
        Me.EvDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDesc2", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDesc2KryptonTextBox.Location = New System.Drawing.Point(493, 543)
        Me.EvDesc2KryptonTextBox.Name = "EvDesc2KryptonTextBox"
        Me.EvDesc2KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.EvDesc2KryptonTextBox.TabIndex = 37
        '
        'EvDesc3KryptonTextBox
        '
        Me.EvDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDesc3", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDesc3KryptonTextBox.Location = New System.Drawing.Point(493, 571)
        Me.EvDesc3KryptonTextBox.Name = "EvDesc3KryptonTextBox"
        Me.EvDesc3KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.EvDesc3KryptonTextBox.TabIndex = 38
        '
        'EvDesc4KryptonTextBox
        '
        Me.EvDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDesc4", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDesc4KryptonTextBox.Location = New System.Drawing.Point(493, 599)
        Me.EvDesc4KryptonTextBox.Name = "EvDesc4KryptonTextBox"
        Me.EvDesc4KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.EvDesc4KryptonTextBox.TabIndex = 39
        '
        'EvDesc5KryptonTextBox
        '
        Me.EvDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "EvDesc5", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvDesc5KryptonTextBox.Location = New System.Drawing.Point(493, 627)
        Me.EvDesc5KryptonTextBox.Name = "EvDesc5KryptonTextBox"
        Me.EvDesc5KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.EvDesc5KryptonTextBox.TabIndex = 40
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.EvDate1KryptonTextBox
        Me.CalendarLink3.LinkLabel = Me.EvDate1Label
        Me.CalendarLink3.Location = New System.Drawing.Point(275, 515)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 170
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.EvDate2KryptonTextBox
        Me.CalendarLink4.LinkLabel = Me.EvDate2Label
        Me.CalendarLink4.Location = New System.Drawing.Point(275, 543)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 170
        Me.CalendarLink4.TabStop = False
        '
        'CalendarLink5
        '
        Me.CalendarLink5.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink5.DateTextBox = Me.EvDate3KryptonTextBox
        Me.CalendarLink5.LinkLabel = Me.EvDate3Label
        Me.CalendarLink5.Location = New System.Drawing.Point(275, 571)
        Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink5.Name = "CalendarLink5"
        Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink5.TabIndex = 170
        Me.CalendarLink5.TabStop = False
        '
        'CalendarLink6
        '
        Me.CalendarLink6.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink6.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink6.DateTextBox = Me.EvDate4KryptonTextBox
        Me.CalendarLink6.LinkLabel = Me.EvDate4Label
        Me.CalendarLink6.Location = New System.Drawing.Point(275, 599)
        Me.CalendarLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink6.Name = "CalendarLink6"
        Me.CalendarLink6.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink6.TabIndex = 170
        Me.CalendarLink6.TabStop = False
        '
        'CalendarLink7
        '
        Me.CalendarLink7.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink7.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink7.DateTextBox = Me.EvDate5KryptonTextBox
        Me.CalendarLink7.LinkLabel = Me.EvDate5Label
        Me.CalendarLink7.Location = New System.Drawing.Point(275, 627)
        Me.CalendarLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink7.Name = "CalendarLink7"
        Me.CalendarLink7.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink7.TabIndex = 170
        Me.CalendarLink7.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(643, 226)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 173
        Me.KryptonLabel2.Text = "..."
        '
        'lnkNc0
        '
        Me.lnkNc0.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc0.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc0.DescriptionLabel = Me.KryptonLabel2
        Me.lnkNc0.DescriptionTextBox = Nothing
        Me.lnkNc0.LinkLabel = Me.NcEv0Label
        Me.lnkNc0.LinkSourceCode = ""
        Me.lnkNc0.LinkTextBox = Me.NcEv0KryptonTextBox
        Me.lnkNc0.Location = New System.Drawing.Point(621, 223)
        Me.lnkNc0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc0.Name = "lnkNc0"
        Me.lnkNc0.Prompt = ""
        Me.lnkNc0.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc0.TabIndex = 174
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(643, 253)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 173
        Me.KryptonLabel3.Text = "..."
        '
        'lnkNc1
        '
        Me.lnkNc1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc1.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc1.DescriptionLabel = Me.KryptonLabel3
        Me.lnkNc1.DescriptionTextBox = Nothing
        Me.lnkNc1.LinkLabel = Me.NcEv1Label
        Me.lnkNc1.LinkSourceCode = ""
        Me.lnkNc1.LinkTextBox = Me.NcEv1KryptonTextBox
        Me.lnkNc1.Location = New System.Drawing.Point(621, 250)
        Me.lnkNc1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc1.Name = "lnkNc1"
        Me.lnkNc1.Prompt = ""
        Me.lnkNc1.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc1.TabIndex = 174
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(643, 281)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 173
        Me.KryptonLabel4.Text = "..."
        '
        'lnkNc2
        '
        Me.lnkNc2.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc2.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc2.DescriptionLabel = Me.KryptonLabel4
        Me.lnkNc2.DescriptionTextBox = Nothing
        Me.lnkNc2.LinkLabel = Me.NcEv2Label
        Me.lnkNc2.LinkSourceCode = ""
        Me.lnkNc2.LinkTextBox = Me.NcEv2KryptonTextBox
        Me.lnkNc2.Location = New System.Drawing.Point(621, 278)
        Me.lnkNc2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc2.Name = "lnkNc2"
        Me.lnkNc2.Prompt = ""
        Me.lnkNc2.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc2.TabIndex = 174
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(643, 312)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 173
        Me.KryptonLabel5.Text = "..."
        '
        'lnkNc3
        '
        Me.lnkNc3.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc3.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc3.DescriptionLabel = Me.KryptonLabel5
        Me.lnkNc3.DescriptionTextBox = Nothing
        Me.lnkNc3.LinkLabel = Me.NcEv3Label
        Me.lnkNc3.LinkSourceCode = ""
        Me.lnkNc3.LinkTextBox = Me.NcEv3KryptonTextBox
        Me.lnkNc3.Location = New System.Drawing.Point(621, 309)
        Me.lnkNc3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc3.Name = "lnkNc3"
        Me.lnkNc3.Prompt = ""
        Me.lnkNc3.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc3.TabIndex = 174
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(643, 338)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 173
        Me.KryptonLabel6.Text = "..."
        '
        'lnkNc4
        '
        Me.lnkNc4.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc4.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc4.DescriptionLabel = Me.KryptonLabel6
        Me.lnkNc4.DescriptionTextBox = Nothing
        Me.lnkNc4.LinkLabel = Me.NcEv4Label
        Me.lnkNc4.LinkSourceCode = ""
        Me.lnkNc4.LinkTextBox = Me.NcEv4KryptonTextBox
        Me.lnkNc4.Location = New System.Drawing.Point(621, 335)
        Me.lnkNc4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc4.Name = "lnkNc4"
        Me.lnkNc4.Prompt = ""
        Me.lnkNc4.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc4.TabIndex = 174
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(643, 366)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 173
        Me.KryptonLabel7.Text = "..."
        '
        'lnkNc5
        '
        Me.lnkNc5.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc5.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc5.DescriptionLabel = Me.KryptonLabel7
        Me.lnkNc5.DescriptionTextBox = Nothing
        Me.lnkNc5.LinkLabel = Me.NcEv5Label
        Me.lnkNc5.LinkSourceCode = ""
        Me.lnkNc5.LinkTextBox = Me.NcEv5KryptonTextBox
        Me.lnkNc5.Location = New System.Drawing.Point(621, 363)
        Me.lnkNc5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc5.Name = "lnkNc5"
        Me.lnkNc5.Prompt = ""
        Me.lnkNc5.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc5.TabIndex = 174
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(643, 394)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 173
        Me.KryptonLabel8.Text = "..."
        '
        'lnkNc6
        '
        Me.lnkNc6.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc6.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc6.DescriptionLabel = Me.KryptonLabel8
        Me.lnkNc6.DescriptionTextBox = Nothing
        Me.lnkNc6.LinkLabel = Me.NcEv6Label
        Me.lnkNc6.LinkSourceCode = ""
        Me.lnkNc6.LinkTextBox = Me.NcEv6KryptonTextBox
        Me.lnkNc6.Location = New System.Drawing.Point(621, 391)
        Me.lnkNc6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc6.Name = "lnkNc6"
        Me.lnkNc6.Prompt = ""
        Me.lnkNc6.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc6.TabIndex = 174
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(643, 425)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 173
        Me.KryptonLabel9.Text = "..."
        '
        'lnkNc7
        '
        Me.lnkNc7.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc7.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc7.DescriptionLabel = Me.KryptonLabel9
        Me.lnkNc7.DescriptionTextBox = Nothing
        Me.lnkNc7.LinkLabel = Me.NcEv7Label
        Me.lnkNc7.LinkSourceCode = ""
        Me.lnkNc7.LinkTextBox = Me.NcEv7KryptonTextBox
        Me.lnkNc7.Location = New System.Drawing.Point(621, 422)
        Me.lnkNc7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc7.Name = "lnkNc7"
        Me.lnkNc7.Prompt = ""
        Me.lnkNc7.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc7.TabIndex = 174
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(643, 449)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 173
        Me.KryptonLabel10.Text = "..."
        '
        'lnkNc8
        '
        Me.lnkNc8.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc8.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc8.DescriptionLabel = Me.KryptonLabel10
        Me.lnkNc8.DescriptionTextBox = Nothing
        Me.lnkNc8.LinkLabel = Me.NcEv8Label
        Me.lnkNc8.LinkSourceCode = ""
        Me.lnkNc8.LinkTextBox = Me.NcEv8KryptonTextBox
        Me.lnkNc8.Location = New System.Drawing.Point(621, 446)
        Me.lnkNc8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc8.Name = "lnkNc8"
        Me.lnkNc8.Prompt = ""
        Me.lnkNc8.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc8.TabIndex = 174
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(643, 477)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel11.TabIndex = 173
        Me.KryptonLabel11.Text = "..."
        '
        'lnkNc9
        '
        Me.lnkNc9.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkNc9.BackColor = System.Drawing.Color.Transparent
        Me.lnkNc9.DescriptionLabel = Me.KryptonLabel11
        Me.lnkNc9.DescriptionTextBox = Nothing
        Me.lnkNc9.LinkLabel = Me.NcEv9Label
        Me.lnkNc9.LinkSourceCode = ""
        Me.lnkNc9.LinkTextBox = Me.NcEv9KryptonTextBox
        Me.lnkNc9.Location = New System.Drawing.Point(621, 474)
        Me.lnkNc9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkNc9.Name = "lnkNc9"
        Me.lnkNc9.Prompt = ""
        Me.lnkNc9.Size = New System.Drawing.Size(27, 23)
        Me.lnkNc9.TabIndex = 174
        '
        'LockedKryptonTextBox
        '
        Me.LockedKryptonTextBox.CharacterCasing = Global.Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.LockedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "Locked", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LockedKryptonTextBox.Location = New System.Drawing.Point(19, 4)
        Me.LockedKryptonTextBox.MaxLength = 1
        Me.LockedKryptonTextBox.Name = "LockedKryptonTextBox"
        Me.LockedKryptonTextBox.Size = New System.Drawing.Size(49, 22)
        Me.LockedKryptonTextBox.TabIndex = 210
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.LockedKryptonTextBox)
        Me.readonly2.Location = New System.Drawing.Point(689, 68)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(89, 32)
        Me.readonly2.TabIndex = 211
        '
        'CalendarLink8
        '
        Me.CalendarLink8.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink8.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink8.DateTextBox = Me.EventDateKryptonTextBox
        Me.CalendarLink8.LinkLabel = Nothing
        Me.CalendarLink8.Location = New System.Drawing.Point(279, 72)
        Me.CalendarLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink8.Name = "CalendarLink8"
        Me.CalendarLink8.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink8.TabIndex = 170
        Me.CalendarLink8.TabStop = False
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(300, 14)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel13.TabIndex = 173
        Me.KryptonLabel13.Text = "..."
        '
        'lnkEventType
        '
        Me.lnkEventType.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkEventType.BackColor = System.Drawing.Color.Transparent
        Me.lnkEventType.DescriptionLabel = Me.KryptonLabel13
        Me.lnkEventType.DescriptionTextBox = Nothing
        Me.lnkEventType.LinkLabel = Nothing
        Me.lnkEventType.LinkSourceCode = "00"
        Me.lnkEventType.LinkTextBox = Me.EventTypeKryptonTextBox
        Me.lnkEventType.Location = New System.Drawing.Point(279, 11)
        Me.lnkEventType.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkEventType.Name = "lnkEventType"
        Me.lnkEventType.Prompt = ""
        Me.lnkEventType.Size = New System.Drawing.Size(27, 23)
        Me.lnkEventType.TabIndex = 174
        '
        'AssetCodeLabel
        '
        Me.AssetCodeLabel.Location = New System.Drawing.Point(17, 98)
        Me.AssetCodeLabel.Name = "AssetCodeLabel"
        Me.AssetCodeLabel.Size = New System.Drawing.Size(100, 23)
        Me.AssetCodeLabel.TabIndex = 176
        Me.AssetCodeLabel.Text = "Asset Code"
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EEVBindingSource, "WrkLocation", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(175, 100)
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AssetCodeTextBox.TabIndex = 5
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.Label2
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "AR"
        Me.QueryLink2.LinkTextBox = Me.AssetCodeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(279, 98)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(20, 23)
        Me.QueryLink2.TabIndex = 174
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(300, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 23)
        Me.Label2.TabIndex = 173
        Me.Label2.Text = "..."
        '
        'EEVUI
        '
        Me.Size = New System.Drawing.Size(974, 745)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EEVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.readonly2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
