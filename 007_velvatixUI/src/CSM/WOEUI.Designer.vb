Namespace CSM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOEUI
    Inherits UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EventTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EventDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WoIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn5Label = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WOEBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EventTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EventDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EventTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WoIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.ARLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WOEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.ARLink)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn5Label)
        Me.WP.Controls.Add(Me.Descriptn5KryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn4Label)
        Me.WP.Controls.Add(Me.Descriptn4KryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn3Label)
        Me.WP.Controls.Add(Me.Descriptn3KryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn2Label)
        Me.WP.Controls.Add(Me.Descriptn2KryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn1Label)
        Me.WP.Controls.Add(Me.Descriptn1KryptonTextBox)
        Me.WP.Controls.Add(Me.WoIdLabel)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.EventTimeKryptonTextBox)
        Me.WP.Controls.Add(Me.EventDateLabel)
        Me.WP.Controls.Add(Me.EventDateKryptonTextBox)
        Me.WP.Controls.Add(Me.EventTypeLabel)
        Me.WP.Controls.Add(Me.EventTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Size = New System.Drawing.Size(970, 454)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(972, 536)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNoLabel
        '
        Me.LineNoLabel.AutoSize = True
        Me.LineNoLabel.Location = New System.Drawing.Point(520, 25)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 0
        Me.LineNoLabel.Text = "Line No:"
        '
        'EventTypeLabel
        '
        Me.EventTypeLabel.AutoSize = True
        Me.EventTypeLabel.Location = New System.Drawing.Point(15, 25)
        Me.EventTypeLabel.Name = "EventTypeLabel"
        Me.EventTypeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EventTypeLabel.TabIndex = 2
        Me.EventTypeLabel.Text = "Event Type:"
        '
        'EventDateLabel
        '
        Me.EventDateLabel.AutoSize = True
        Me.EventDateLabel.Location = New System.Drawing.Point(16, 81)
        Me.EventDateLabel.Name = "EventDateLabel"
        Me.EventDateLabel.Size = New System.Drawing.Size(67, 19)
        Me.EventDateLabel.TabIndex = 4
        Me.EventDateLabel.Text = "Event Date:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.AutoSize = True
        Me.EmplCodeLabel.Location = New System.Drawing.Point(16, 53)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EmplCodeLabel.TabIndex = 7
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'WoIdLabel
        '
        Me.WoIdLabel.AutoSize = True
        Me.WoIdLabel.Location = New System.Drawing.Point(520, 63)
        Me.WoIdLabel.Name = "WoIdLabel"
        Me.WoIdLabel.Size = New System.Drawing.Size(43, 19)
        Me.WoIdLabel.TabIndex = 9
        Me.WoIdLabel.Text = "Wo Id:"
        '
        'Descriptn1Label
        '
        Me.Descriptn1Label.AutoSize = True
        Me.Descriptn1Label.Location = New System.Drawing.Point(16, 123)
        Me.Descriptn1Label.Name = "Descriptn1Label"
        Me.Descriptn1Label.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn1Label.TabIndex = 11
        Me.Descriptn1Label.Text = "Descriptn1:"
        '
        'Descriptn2Label
        '
        Me.Descriptn2Label.AutoSize = True
        Me.Descriptn2Label.Location = New System.Drawing.Point(16, 151)
        Me.Descriptn2Label.Name = "Descriptn2Label"
        Me.Descriptn2Label.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn2Label.TabIndex = 13
        Me.Descriptn2Label.Text = "Descriptn2:"
        '
        'Descriptn3Label
        '
        Me.Descriptn3Label.AutoSize = True
        Me.Descriptn3Label.Location = New System.Drawing.Point(16, 179)
        Me.Descriptn3Label.Name = "Descriptn3Label"
        Me.Descriptn3Label.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn3Label.TabIndex = 15
        Me.Descriptn3Label.Text = "Descriptn3:"
        '
        'Descriptn4Label
        '
        Me.Descriptn4Label.AutoSize = True
        Me.Descriptn4Label.Location = New System.Drawing.Point(16, 207)
        Me.Descriptn4Label.Name = "Descriptn4Label"
        Me.Descriptn4Label.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn4Label.TabIndex = 17
        Me.Descriptn4Label.Text = "Descriptn4:"
        '
        'Descriptn5Label
        '
        Me.Descriptn5Label.AutoSize = True
        Me.Descriptn5Label.Location = New System.Drawing.Point(16, 235)
        Me.Descriptn5Label.Name = "Descriptn5Label"
        Me.Descriptn5Label.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn5Label.TabIndex = 19
        Me.Descriptn5Label.Text = "Descriptn5:"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(16, 275)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 21
        Me.NotesLabel.Text = "Notes:"
        '
        'WOEBindingSource
        '
        Me.WOEBindingSource.DataSource = GetType(velvatix.BO.CSM.WOE)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.WOEBindingSource, True)
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(13, 11)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 1
        '
        'EventTypeKryptonTextBox
        '
        Me.EventTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "EventType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventTypeKryptonTextBox.Location = New System.Drawing.Point(148, 25)
        Me.EventTypeKryptonTextBox.Name = "EventTypeKryptonTextBox"
        Me.EventTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EventTypeKryptonTextBox.TabIndex = 0
        '
        'EventDateKryptonTextBox
        '
        Me.EventDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "EventDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventDateKryptonTextBox.Location = New System.Drawing.Point(148, 81)
        Me.EventDateKryptonTextBox.Name = "EventDateKryptonTextBox"
        Me.EventDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EventDateKryptonTextBox.TabIndex = 2
        Me.EventDateKryptonTextBox.Tag = ""
        '
        'EventTimeKryptonTextBox
        '
        Me.EventTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "EventTime", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventTimeKryptonTextBox.Location = New System.Drawing.Point(285, 81)
        Me.EventTimeKryptonTextBox.Name = "EventTimeKryptonTextBox"
        Me.EventTimeKryptonTextBox.Size = New System.Drawing.Size(76, 22)
        Me.EventTimeKryptonTextBox.TabIndex = 3
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(148, 53)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'WoIdKryptonTextBox
        '
        Me.WoIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "WoId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoIdKryptonTextBox.Location = New System.Drawing.Point(9, 6)
        Me.WoIdKryptonTextBox.Name = "WoIdKryptonTextBox"
        Me.WoIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoIdKryptonTextBox.TabIndex = 10
        '
        'Descriptn1KryptonTextBox
        '
        Me.Descriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "Descriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn1KryptonTextBox.Location = New System.Drawing.Point(148, 123)
        Me.Descriptn1KryptonTextBox.Name = "Descriptn1KryptonTextBox"
        Me.Descriptn1KryptonTextBox.Size = New System.Drawing.Size(615, 22)
        Me.Descriptn1KryptonTextBox.TabIndex = 4
        '
        'Descriptn2KryptonTextBox
        '
        Me.Descriptn2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "Descriptn2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn2KryptonTextBox.Location = New System.Drawing.Point(148, 151)
        Me.Descriptn2KryptonTextBox.Name = "Descriptn2KryptonTextBox"
        Me.Descriptn2KryptonTextBox.Size = New System.Drawing.Size(615, 22)
        Me.Descriptn2KryptonTextBox.TabIndex = 5
        '
        'Descriptn3KryptonTextBox
        '
        Me.Descriptn3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "Descriptn3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn3KryptonTextBox.Location = New System.Drawing.Point(148, 179)
        Me.Descriptn3KryptonTextBox.Name = "Descriptn3KryptonTextBox"
        Me.Descriptn3KryptonTextBox.Size = New System.Drawing.Size(615, 22)
        Me.Descriptn3KryptonTextBox.TabIndex = 6
        '
        'Descriptn4KryptonTextBox
        '
        Me.Descriptn4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "Descriptn4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn4KryptonTextBox.Location = New System.Drawing.Point(148, 207)
        Me.Descriptn4KryptonTextBox.Name = "Descriptn4KryptonTextBox"
        Me.Descriptn4KryptonTextBox.Size = New System.Drawing.Size(615, 22)
        Me.Descriptn4KryptonTextBox.TabIndex = 7
        '
        'Descriptn5KryptonTextBox
        '
        Me.Descriptn5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "Descriptn5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn5KryptonTextBox.Location = New System.Drawing.Point(148, 235)
        Me.Descriptn5KryptonTextBox.Name = "Descriptn5KryptonTextBox"
        Me.Descriptn5KryptonTextBox.Size = New System.Drawing.Size(615, 22)
        Me.Descriptn5KryptonTextBox.TabIndex = 8
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOEBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(148, 275)
        Me.NotesKryptonTextBox.Multiline = True
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(615, 134)
        Me.NotesKryptonTextBox.TabIndex = 9
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.EventDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(248, 81)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 87
        Me.CalendarLink1.TabStop = False
        '
        'ARLink
        '
        Me.ARLink.AutoSize = True
        Me.ARLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ARLink.BackColor = System.Drawing.Color.Transparent
        Me.ARLink.DescriptionLabel = Me.KryptonLabel1
        Me.ARLink.LinkLabel = Nothing
        Me.ARLink.LinkSourceCode = "EMP"
        Me.ARLink.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.ARLink.Location = New System.Drawing.Point(255, 55)
        Me.ARLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ARLink.Name = "ARLink"
        Me.ARLink.Prompt = "Select Asset Code"
        Me.ARLink.Size = New System.Drawing.Size(29, 20)
        Me.ARLink.TabIndex = 88
        Me.ARLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(284, 54)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 89
        Me.KryptonLabel1.Text = "..."
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(650, 11)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(124, 42)
        Me.key.TabIndex = 90
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.WoIdKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(654, 57)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(123, 38)
        Me.readonly1.TabIndex = 91
        '
        'WOEUI
        '
        Me.Size = New System.Drawing.Size(972, 536)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WOEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WOEBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents Descriptn5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EventTimeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EventDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EventTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents ARLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EventDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EventTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Private WithEvents miniWO As Gizmox.WebGUI.Forms.Button
End Class
End Namespace
