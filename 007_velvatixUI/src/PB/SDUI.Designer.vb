Imports System.Web
Imports System.Web.UI
Namespace PB
Partial Class SDUI
    Inherits velvatix.UI.UIGenPart

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
		Me.Cal13TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal13", True))
		
		Me.Cal13TextBox.Location = New System.Drawing.Point(671, 70)
		Me.Cal13TextBox.MaxLength = 5
		Me.Cal13TextBox.Name = "Cal13TextBox"
		Me.Cal13TextBox.Size = New System.Drawing.Size(83, 22)
		Me.Cal13TextBox.TabIndex = 25
		
		Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink4.DescriptionLabel = Me.Cal03Label
		
		Me.QueryLink4.DescriptionTextBox = Nothing
		Me.QueryLink4.LinkLabel = Nothing
		Me.QueryLink4.LinkSourceCode = "CD"
		Me.QueryLink4.LinkTextBox = Me.Cal03TextBox
		
		Me.QueryLink4.Location = New System.Drawing.Point(287, 68)
		Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink4.Name = "QueryLink4"
		Me.QueryLink4.Prompt = ""
		Me.QueryLink4.Size = New System.Drawing.Size(20, 19)
		Me.QueryLink4.TabIndex = 5
		Me.QueryLink4.TabStop = False
		
		Me.Cal03Label.Location = New System.Drawing.Point(314, 72)
		Me.Cal03Label.Name = "Cal03Label"
		Me.Cal03Label.Size = New System.Drawing.Size(18, 19)
		Me.Cal03Label.TabIndex = 46
		Me.Cal03Label.Text = "..."
		
		Me.Cal03TextBox.AllowDrag = False
		
		Me.Cal03TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal03TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal03", True))
		
		Me.Cal03TextBox.Location = New System.Drawing.Point(185, 70)
		Me.Cal03TextBox.MaxLength = 5
		Me.Cal03TextBox.Name = "Cal03TextBox"
		Me.Cal03TextBox.Size = New System.Drawing.Size(99, 22)
		Me.Cal03TextBox.TabIndex = 5
		
		Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink13.DescriptionLabel = Me.Cal12Label
		
		Me.QueryLink13.DescriptionTextBox = Nothing
		Me.QueryLink13.LinkLabel = Nothing
		Me.QueryLink13.LinkSourceCode = "CD"
		Me.QueryLink13.LinkTextBox = Me.Cal12TextBox
		
		Me.QueryLink13.Location = New System.Drawing.Point(763, 43)
		Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink13.Name = "QueryLink13"
		Me.QueryLink13.Prompt = ""
		Me.QueryLink13.Size = New System.Drawing.Size(20, 19)
		Me.QueryLink13.TabIndex = 23
		Me.QueryLink13.TabStop = False
		
		Me.Cal12Label.Location = New System.Drawing.Point(790, 44)
		Me.Cal12Label.Name = "Cal12Label"
		Me.Cal12Label.Size = New System.Drawing.Size(18, 19)
		Me.Cal12Label.TabIndex = 45
		Me.Cal12Label.Text = "..."
		
		Me.Cal12TextBox.AllowDrag = False
		
		Me.Cal12TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal12TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal12", True))
		
		Me.Cal12TextBox.Location = New System.Drawing.Point(671, 42)
		Me.Cal12TextBox.MaxLength = 5
		Me.Cal12TextBox.Name = "Cal12TextBox"
		Me.Cal12TextBox.Size = New System.Drawing.Size(83, 22)
		Me.Cal12TextBox.TabIndex = 23
		
		Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink3.DescriptionLabel = Me.Cal02Label
		
		Me.QueryLink3.DescriptionTextBox = Nothing
		Me.QueryLink3.LinkLabel = Nothing
		Me.QueryLink3.LinkSourceCode = "CD"
		Me.QueryLink3.LinkTextBox = Me.Cal02TextBox
		
		Me.QueryLink3.Location = New System.Drawing.Point(287, 39)
		Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink3.Name = "QueryLink3"
		Me.QueryLink3.Prompt = ""
		Me.QueryLink3.Size = New System.Drawing.Size(20, 19)
		Me.QueryLink3.TabIndex = 3
		Me.QueryLink3.TabStop = False
		
		Me.Cal02Label.Location = New System.Drawing.Point(314, 44)
		Me.Cal02Label.Name = "Cal02Label"
		Me.Cal02Label.Size = New System.Drawing.Size(18, 19)
		Me.Cal02Label.TabIndex = 45
		Me.Cal02Label.Text = "..."
		
		Me.Cal02TextBox.AllowDrag = False
		
		Me.Cal02TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal02TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal02", True))
		
		Me.Cal02TextBox.Location = New System.Drawing.Point(185, 42)
		Me.Cal02TextBox.MaxLength = 5
		Me.Cal02TextBox.Name = "Cal02TextBox"
		Me.Cal02TextBox.Size = New System.Drawing.Size(99, 22)
		Me.Cal02TextBox.TabIndex = 3
		
		Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink12.DescriptionLabel = Me.Cal11Label
		
		Me.QueryLink12.DescriptionTextBox = Nothing
		Me.QueryLink12.LinkLabel = Nothing
		Me.QueryLink12.LinkSourceCode = "CD"
		Me.QueryLink12.LinkTextBox = Me.Cal11TextBox
		
		Me.QueryLink12.Location = New System.Drawing.Point(763, 16)
		Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink12.Name = "QueryLink12"
		Me.QueryLink12.Prompt = ""
		Me.QueryLink12.Size = New System.Drawing.Size(20, 19)
		Me.QueryLink12.TabIndex = 21
		Me.QueryLink12.TabStop = False
		
		Me.Cal11Label.Location = New System.Drawing.Point(790, 16)
		Me.Cal11Label.Name = "Cal11Label"
		Me.Cal11Label.Size = New System.Drawing.Size(18, 19)
		Me.Cal11Label.TabIndex = 44
		Me.Cal11Label.Text = "..."
		
		Me.Cal11TextBox.AllowDrag = False
		
		Me.Cal11TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal11TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal11", True))
		
		Me.Cal11TextBox.Location = New System.Drawing.Point(671, 14)
		Me.Cal11TextBox.MaxLength = 5
		Me.Cal11TextBox.Name = "Cal11TextBox"
		Me.Cal11TextBox.Size = New System.Drawing.Size(83, 22)
		Me.Cal11TextBox.TabIndex = 21
		
		Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink2.DescriptionLabel = Me.Cal01Label
		
		Me.QueryLink2.DescriptionTextBox = Nothing
		Me.QueryLink2.LinkLabel = Nothing
		Me.QueryLink2.LinkSourceCode = "CD"
		Me.QueryLink2.LinkTextBox = Me.Cal01TextBox
		
		Me.QueryLink2.Location = New System.Drawing.Point(287, 12)
		Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink2.Name = "QueryLink2"
		Me.QueryLink2.Prompt = ""
		Me.QueryLink2.Size = New System.Drawing.Size(20, 19)
		Me.QueryLink2.TabIndex = 1
		Me.QueryLink2.TabStop = False
		
		Me.Cal01Label.Location = New System.Drawing.Point(314, 16)
		Me.Cal01Label.Name = "Cal01Label"
		Me.Cal01Label.Size = New System.Drawing.Size(18, 19)
		Me.Cal01Label.TabIndex = 44
		Me.Cal01Label.Text = "..."
		
		Me.Cal01TextBox.AllowDrag = False
		
		Me.Cal01TextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal01TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal01", True))
		
		Me.Cal01TextBox.Location = New System.Drawing.Point(185, 14)
		Me.Cal01TextBox.MaxLength = 5
		Me.Cal01TextBox.Name = "Cal01TextBox"
		Me.Cal01TextBox.Size = New System.Drawing.Size(99, 22)
		Me.Cal01TextBox.TabIndex = 1
		
		Me.Cal20OverrideTextBox.AllowDrag = False
		
		Me.Cal20OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal20OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal20Override", True))
		
		Me.Cal20OverrideTextBox.Location = New System.Drawing.Point(640, 266)
		Me.Cal20OverrideTextBox.MaxLength = 1
		Me.Cal20OverrideTextBox.Name = "Cal20OverrideTextBox"
		Me.Cal20OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal20OverrideTextBox.TabIndex = 39
		
		Me.Cal19OverrideTextBox.AllowDrag = False
		
		Me.Cal19OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal19OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal19Override", True))
		
		Me.Cal19OverrideTextBox.Location = New System.Drawing.Point(640, 238)
		Me.Cal19OverrideTextBox.MaxLength = 1
		Me.Cal19OverrideTextBox.Name = "Cal19OverrideTextBox"
		Me.Cal19OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal19OverrideTextBox.TabIndex = 37
		
		Me.Cal18OverrideTextBox.AllowDrag = False
		
		Me.Cal18OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal18OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal18Override", True))
		
		Me.Cal18OverrideTextBox.Location = New System.Drawing.Point(640, 210)
		Me.Cal18OverrideTextBox.MaxLength = 1
		Me.Cal18OverrideTextBox.Name = "Cal18OverrideTextBox"
		Me.Cal18OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal18OverrideTextBox.TabIndex = 35
		
		Me.Cal17OverrideTextBox.AllowDrag = False
		
		Me.Cal17OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal17OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal17Override", True))
		
		Me.Cal17OverrideTextBox.Location = New System.Drawing.Point(640, 182)
		Me.Cal17OverrideTextBox.MaxLength = 1
		Me.Cal17OverrideTextBox.Name = "Cal17OverrideTextBox"
		Me.Cal17OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal17OverrideTextBox.TabIndex = 33
		
		Me.Cal16OverrideTextBox.AllowDrag = False
		
		Me.Cal16OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal16OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal16Override", True))
		
		Me.Cal16OverrideTextBox.Location = New System.Drawing.Point(640, 154)
		Me.Cal16OverrideTextBox.MaxLength = 1
		Me.Cal16OverrideTextBox.Name = "Cal16OverrideTextBox"
		Me.Cal16OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal16OverrideTextBox.TabIndex = 31
		
		Me.Cal15OverrideTextBox.AllowDrag = False
		
		Me.Cal15OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal15OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal15Override", True))
		
		Me.Cal15OverrideTextBox.Location = New System.Drawing.Point(640, 126)
		Me.Cal15OverrideTextBox.MaxLength = 1
		Me.Cal15OverrideTextBox.Name = "Cal15OverrideTextBox"
		Me.Cal15OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal15OverrideTextBox.TabIndex = 29
		
		Me.Cal14OverrideTextBox.AllowDrag = False
		
		Me.Cal14OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal14OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal14Override", True))
		
		Me.Cal14OverrideTextBox.Location = New System.Drawing.Point(640, 98)
		Me.Cal14OverrideTextBox.MaxLength = 1
		Me.Cal14OverrideTextBox.Name = "Cal14OverrideTextBox"
		Me.Cal14OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal14OverrideTextBox.TabIndex = 26
		
		Me.Cal13OverrideTextBox.AllowDrag = False
		
		Me.Cal13OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal13OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal13Override", True))
		
		Me.Cal13OverrideTextBox.Location = New System.Drawing.Point(640, 70)
		Me.Cal13OverrideTextBox.MaxLength = 1
		Me.Cal13OverrideTextBox.Name = "Cal13OverrideTextBox"
		Me.Cal13OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal13OverrideTextBox.TabIndex = 24
		
		Me.Cal12OverrideTextBox.AllowDrag = False
		
		Me.Cal12OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal12OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal12Override", True))
		
		Me.Cal12OverrideTextBox.Location = New System.Drawing.Point(640, 42)
		Me.Cal12OverrideTextBox.MaxLength = 1
		Me.Cal12OverrideTextBox.Name = "Cal12OverrideTextBox"
		Me.Cal12OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal12OverrideTextBox.TabIndex = 22
		
		Me.Cal11OverrideTextBox.AllowDrag = False
		
		Me.Cal11OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal11OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal11Override", True))
		
		Me.Cal11OverrideTextBox.Location = New System.Drawing.Point(640, 14)
		Me.Cal11OverrideTextBox.MaxLength = 1
		Me.Cal11OverrideTextBox.Name = "Cal11OverrideTextBox"
		Me.Cal11OverrideTextBox.Size = New System.Drawing.Size(25, 22)
		Me.Cal11OverrideTextBox.TabIndex = 20
		
		Me.Cal10OverrideTextBox.AllowDrag = False
		
		Me.Cal10OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal10OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal10Override", True))
		
		Me.Cal10OverrideTextBox.Location = New System.Drawing.Point(151, 266)
		Me.Cal10OverrideTextBox.MaxLength = 1
		Me.Cal10OverrideTextBox.Name = "Cal10OverrideTextBox"
		Me.Cal10OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal10OverrideTextBox.TabIndex = 18
		
		Me.Cal09OverrideTextBox.AllowDrag = False
		
		Me.Cal09OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal09OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal09Override", True))
		
		Me.Cal09OverrideTextBox.Location = New System.Drawing.Point(151, 238)
		Me.Cal09OverrideTextBox.MaxLength = 1
		Me.Cal09OverrideTextBox.Name = "Cal09OverrideTextBox"
		Me.Cal09OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal09OverrideTextBox.TabIndex = 16
		
		Me.Cal08OverrideTextBox.AllowDrag = False
		
		Me.Cal08OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal08OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal08Override", True))
		
		Me.Cal08OverrideTextBox.Location = New System.Drawing.Point(151, 210)
		Me.Cal08OverrideTextBox.MaxLength = 1
		Me.Cal08OverrideTextBox.Name = "Cal08OverrideTextBox"
		Me.Cal08OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal08OverrideTextBox.TabIndex = 14
		
		Me.Cal07OverrideTextBox.AllowDrag = False
		
		Me.Cal07OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal07OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal07Override", True))
		
		Me.Cal07OverrideTextBox.Location = New System.Drawing.Point(151, 182)
		Me.Cal07OverrideTextBox.MaxLength = 1
		Me.Cal07OverrideTextBox.Name = "Cal07OverrideTextBox"
		Me.Cal07OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal07OverrideTextBox.TabIndex = 12
		
		Me.Cal06OverrideTextBox.AllowDrag = False
		
		Me.Cal06OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal06OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal06Override", True))
		
		Me.Cal06OverrideTextBox.Location = New System.Drawing.Point(151, 154)
		Me.Cal06OverrideTextBox.MaxLength = 1
		Me.Cal06OverrideTextBox.Name = "Cal06OverrideTextBox"
		Me.Cal06OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal06OverrideTextBox.TabIndex = 10
		
		Me.Cal05OverrideTextBox.AllowDrag = False
		
		Me.Cal05OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal05OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal05Override", True))
		
		Me.Cal05OverrideTextBox.Location = New System.Drawing.Point(151, 126)
		Me.Cal05OverrideTextBox.MaxLength = 1
		Me.Cal05OverrideTextBox.Name = "Cal05OverrideTextBox"
		Me.Cal05OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal05OverrideTextBox.TabIndex = 8
		
		Me.Cal04OverrideTextBox.AllowDrag = False
		
		Me.Cal04OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal04OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal04Override", True))
		
		Me.Cal04OverrideTextBox.Location = New System.Drawing.Point(151, 98)
		Me.Cal04OverrideTextBox.MaxLength = 1
		Me.Cal04OverrideTextBox.Name = "Cal04OverrideTextBox"
		Me.Cal04OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal04OverrideTextBox.TabIndex = 6
		
		Me.Cal03OverrideTextBox.AllowDrag = False
		
		Me.Cal03OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal03OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal03Override", True))
		
		Me.Cal03OverrideTextBox.Location = New System.Drawing.Point(151, 70)
		Me.Cal03OverrideTextBox.MaxLength = 1
		Me.Cal03OverrideTextBox.Name = "Cal03OverrideTextBox"
		Me.Cal03OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal03OverrideTextBox.TabIndex = 4
		
		Me.Cal02OverrideTextBox.AllowDrag = False
		
		Me.Cal02OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal02OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal02Override", True))
		
		Me.Cal02OverrideTextBox.Location = New System.Drawing.Point(151, 42)
		Me.Cal02OverrideTextBox.MaxLength = 1
		Me.Cal02OverrideTextBox.Name = "Cal02OverrideTextBox"
		Me.Cal02OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal02OverrideTextBox.TabIndex = 2
		
		Me.Cal01OverrideTextBox.AllowDrag = False
		
		Me.Cal01OverrideTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
		
		Me.Cal01OverrideTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Cal01Override", True))
		
		Me.Cal01OverrideTextBox.Location = New System.Drawing.Point(151, 14)
		Me.Cal01OverrideTextBox.MaxLength = 1
		Me.Cal01OverrideTextBox.Name = "Cal01OverrideTextBox"
		Me.Cal01OverrideTextBox.Size = New System.Drawing.Size(28, 22)
		Me.Cal01OverrideTextBox.TabIndex = 0
		
		Me.Cal02.Location = New System.Drawing.Point(24, 43)
		Me.Cal02.Name = "Cal02"
		Me.Cal02.Size = New System.Drawing.Size(40, 19)
		Me.Cal02.TabIndex = 45
		Me.Cal02.Text = "Cal02:"
		
		Me.Cal01.Location = New System.Drawing.Point(24, 15)
		Me.Cal01.Name = "Cal01"
		Me.Cal01.Size = New System.Drawing.Size(40, 19)
		Me.Cal01.TabIndex = 44
		Me.Cal01.Text = "Cal01:"
		
		Me.SDNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Bottom
		
		Me.SDNavigator.Controls.Add(Me.navGeneral)
		Me.SDNavigator.Controls.Add(Me.navCalculations)
		Me.SDNavigator.Controls.Add(Me.navAnalysis)
		Me.SDNavigator.Controls.Add(Me.navExtDesc)
		
		Me.SDNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
		
		Me.SDNavigator.Location = New System.Drawing.Point(0, 99)
		Me.SDNavigator.Name = "SDNavigator"
		Me.SDNavigator.SelectedIndex = 0
		Me.SDNavigator.Size = New System.Drawing.Size(855, 404)
		Me.SDNavigator.TabIndex = 1
		Me.SDNavigator.Text = "KryptonNavigator1"
		
		Me.navGeneral.Controls.Add(Me.RejectMailLabel)
		Me.navGeneral.Controls.Add(Me.RejectMailKryptonTextBox)
		Me.navGeneral.Controls.Add(Me.ReleaseMailLabel)
		Me.navGeneral.Controls.Add(Me.ReleaseMailKryptonTextBox)
		Me.navGeneral.Controls.Add(Me.VerifyMailLabel)
		Me.navGeneral.Controls.Add(Me.VerifyMailKryptonTextBox)
		Me.navGeneral.Controls.Add(Me.ReportTemplateLabel)
		Me.navGeneral.Controls.Add(Me.ReportTemplateKryptonTextBox)
		Me.navGeneral.Controls.Add(Me.QueryLink28)
		Me.navGeneral.Controls.Add(Me.QueryLink24)
		Me.navGeneral.Controls.Add(Me.QueryLink22)
		Me.navGeneral.Controls.Add(Me.QueryLink25)
		Me.navGeneral.Controls.Add(Me.QueryLink27)
		Me.navGeneral.Controls.Add(Me.QueryLink23)
		Me.navGeneral.Controls.Add(Me.QueryLink1)
		Me.navGeneral.Controls.Add(Me.AccntPerLineTextBox)
		Me.navGeneral.Controls.Add(Me.EntryRules)
		Me.navGeneral.Controls.Add(Me.SeqCode)
		Me.navGeneral.Controls.Add(Me.EnterDelDueDateTextBox)
		Me.navGeneral.Controls.Add(Me.AccntPerLine)
		Me.navGeneral.Controls.Add(Me.EnterPmtDateTextBox)
		Me.navGeneral.Controls.Add(Me.QuotationExpiryDays)
		Me.navGeneral.Controls.Add(Me.ManualNos)
		Me.navGeneral.Controls.Add(Me.ManualNosTextBox)
		Me.navGeneral.Controls.Add(Me.EnterPmtDate)
		Me.navGeneral.Controls.Add(Me.InvInterfaceTextBox)
		Me.navGeneral.Controls.Add(Me.UpdateStock)
		Me.navGeneral.Controls.Add(Me.Behaviors)
		Me.navGeneral.Controls.Add(Me.PriceBaseDateTextBox)
		Me.navGeneral.Controls.Add(Me.UpdateStockTextBox)
		Me.navGeneral.Controls.Add(Me.EnterDelDueDate)
		Me.navGeneral.Controls.Add(Me.StkInterfaceTextBox)
		Me.navGeneral.Controls.Add(Me.InvInterface)
		Me.navGeneral.Controls.Add(Me.MailLabel)
		Me.navGeneral.Controls.Add(Me.Interfacelab)
		Me.navGeneral.Controls.Add(Me.SeqCodeTextBox)
		Me.navGeneral.Controls.Add(Me.StkInterface)
		Me.navGeneral.Controls.Add(Me.QuotationExpiryDaysTextBox)
		Me.navGeneral.Controls.Add(Me.PriceBaseDate)
		
		Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
		
		Me.navGeneral.Location = New System.Drawing.Point(0, 0)
		Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
		Me.navGeneral.Name = "navGeneral"
		Me.navGeneral.Size = New System.Drawing.Size(847, 378)
		Me.navGeneral.TabIndex = 0
		Me.navGeneral.Text = "General"
		
		Me.RejectMailKryptonTextBox.AllowDrag = False
		
		Me.RejectMailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "RejectMail", True))
		
		Me.RejectMailKryptonTextBox.Location = New System.Drawing.Point(639, 281)
		Me.RejectMailKryptonTextBox.Name = "RejectMailKryptonTextBox"
		Me.RejectMailKryptonTextBox.Size = New System.Drawing.Size(100, 22)
		Me.RejectMailKryptonTextBox.TabIndex = 67
		
		Me.ReleaseMailKryptonTextBox.AllowDrag = False
		
		Me.ReleaseMailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ReleaseMail", True))
		
		Me.ReleaseMailKryptonTextBox.Location = New System.Drawing.Point(639, 253)
		Me.ReleaseMailKryptonTextBox.Name = "ReleaseMailKryptonTextBox"
		Me.ReleaseMailKryptonTextBox.Size = New System.Drawing.Size(100, 22)
		Me.ReleaseMailKryptonTextBox.TabIndex = 66
		
		Me.VerifyMailKryptonTextBox.AllowDrag = False
		
		Me.VerifyMailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "VerifyMail", True))
		
		Me.VerifyMailKryptonTextBox.Location = New System.Drawing.Point(639, 225)
		Me.VerifyMailKryptonTextBox.Name = "VerifyMailKryptonTextBox"
		Me.VerifyMailKryptonTextBox.Size = New System.Drawing.Size(100, 22)
		Me.VerifyMailKryptonTextBox.TabIndex = 65
		
		Me.ReportTemplateKryptonTextBox.AllowDrag = False
		
		Me.ReportTemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ReportTemplate", True))
		
		Me.ReportTemplateKryptonTextBox.Location = New System.Drawing.Point(640, 51)
		Me.ReportTemplateKryptonTextBox.MaxLength = 15
		Me.ReportTemplateKryptonTextBox.Name = "ReportTemplateKryptonTextBox"
		Me.ReportTemplateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
		Me.ReportTemplateKryptonTextBox.TabIndex = 4
		
		Me.QueryLink28.AutoSize = True
		
		Me.QueryLink28.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink28.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink28.DescriptionLabel = Nothing
		
		Me.QueryLink28.DescriptionTextBox = Nothing
		Me.QueryLink28.LinkLabel = Nothing
		Me.QueryLink28.LinkSourceCode = "MCD"
		Me.QueryLink28.LinkTextBox = Me.RejectMailKryptonTextBox
		
		Me.QueryLink28.Location = New System.Drawing.Point(744, 283)
		Me.QueryLink28.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink28.Name = "QueryLink28"
		Me.QueryLink28.Prompt = ""
		Me.QueryLink28.Size = New System.Drawing.Size(29, 20)
		Me.QueryLink28.TabIndex = 64
		Me.QueryLink28.TabStop = False
		
		Me.QueryLink24.AutoSize = True
		
		Me.QueryLink24.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink24.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink24.DescriptionLabel = Nothing
		
		Me.QueryLink24.DescriptionTextBox = Nothing
		Me.QueryLink24.LinkLabel = Nothing
		Me.QueryLink24.LinkSourceCode = "MCD"
		Me.QueryLink24.LinkTextBox = Me.ReleaseMailKryptonTextBox
		
		Me.QueryLink24.Location = New System.Drawing.Point(744, 253)
		Me.QueryLink24.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink24.Name = "QueryLink24"
		Me.QueryLink24.Prompt = ""
		Me.QueryLink24.Size = New System.Drawing.Size(29, 20)
		Me.QueryLink24.TabIndex = 64
		Me.QueryLink24.TabStop = False
		
		Me.QueryLink22.AutoSize = True
		
		Me.QueryLink22.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink22.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink22.DescriptionLabel = Nothing
		
		Me.QueryLink22.DescriptionTextBox = Nothing
		Me.QueryLink22.LinkLabel = Nothing
		Me.QueryLink22.LinkSourceCode = "MCD"
		Me.QueryLink22.LinkTextBox = Me.VerifyMailKryptonTextBox
		
		Me.QueryLink22.Location = New System.Drawing.Point(744, 227)
		Me.QueryLink22.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink22.Name = "QueryLink22"
		Me.QueryLink22.Prompt = ""
		Me.QueryLink22.Size = New System.Drawing.Size(29, 20)
		Me.QueryLink22.TabIndex = 64
		Me.QueryLink22.TabStop = False
		
		Me.QueryLink25.AutoSize = True
		
		Me.QueryLink25.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink25.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink25.DescriptionLabel = Nothing
		
		Me.QueryLink25.DescriptionTextBox = Nothing
		Me.QueryLink25.LinkLabel = Nothing
		Me.QueryLink25.LinkSourceCode = "LI"
		Me.QueryLink25.LinkTextBox = Me.StkInterfaceTextBox
		
		Me.QueryLink25.Location = New System.Drawing.Point(746, 159)
		Me.QueryLink25.Margin = New Gizmox.WebGUI.Forms.Padding(4)
		Me.QueryLink25.Name = "QueryLink25"
		Me.QueryLink25.Prompt = ""
		Me.QueryLink25.Size = New System.Drawing.Size(29, 20)
		Me.QueryLink25.TabIndex = 64
		Me.QueryLink25.TabStop = False
		
		Me.QueryLink27.AutoSize = True
		
		Me.QueryLink27.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		
		Me.QueryLink27.BackColor = System.Drawing.Color.Transparent
		
		Me.QueryLink27.DescriptionLabel = Nothing
		
		Me.QueryLink27.DescriptionTextBox = Nothing
		Me.QueryLink27.LinkLabel = Nothing
		Me.QueryLink27.LinkSourceCode = "RD"
		Me.QueryLink27.LinkTextBox = Me.ReportTemplateKryptonTextBox
		
	End Sub
	
End Class
End Namespace
