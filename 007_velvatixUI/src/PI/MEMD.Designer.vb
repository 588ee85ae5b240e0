Namespace PI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MEMD
    Inherits cmdUIPart

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim MvmntDateLabel As Gizmox.WebGUI.Forms.Label
        Dim MvmntRefLabel As Gizmox.WebGUI.Forms.Label
        Me.DocPref1Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocPref2Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocPref3Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocPref4Label = New Gizmox.WebGUI.Forms.Label()
        Me.MovDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.MovDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.MovDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.MovDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM9 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM8 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM7 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM6 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM5 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM4 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM3 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM2 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM1 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM0 = New Gizmox.WebGUI.Forms.Label()
        Me.T9Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.T8Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T7Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T6Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T5Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T4Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T3Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T2Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T1Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T0Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MDLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.MvmntTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PRESET_ANAL_CODE = New Gizmox.WebGUI.Forms.Label()
        Me.MvmntType = New Gizmox.WebGUI.Forms.Label()
        Me.btnStartMovement = New Gizmox.WebGUI.Forms.Button()
        Me.Period = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.MvmntDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonPanel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink5 = New velvatix.UI.CalendarLink()
        Me.MovDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.MovDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.MovDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.MovDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.labDate = New Gizmox.WebGUI.Forms.Label()
        Me.MovDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MovDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MovDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MovDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocPref4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocPref3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocPref2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocPref1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MvmntRefKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ErrorProvider2 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        MvmntDateLabel = New Gizmox.WebGUI.Forms.Label()
        MvmntRefLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Part.SuspendLayout()
        CType(Me.MBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.KryptonPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.KryptonPanel2)
        Me.Part.Controls.Add(Me.KryptonPanel1)
        Me.Part.Size = New System.Drawing.Size(886, 574)
        '
        'MvmntDateLabel
        '
        MvmntDateLabel.AutoSize = True
        MvmntDateLabel.Location = New System.Drawing.Point(14, 44)
        MvmntDateLabel.Name = "MvmntDateLabel"
        MvmntDateLabel.Size = New System.Drawing.Size(75, 19)
        MvmntDateLabel.TabIndex = 52
        MvmntDateLabel.Text = "Mvmnt Date:"
        '
        'MvmntRefLabel
        '
        MvmntRefLabel.AutoSize = True
        MvmntRefLabel.Location = New System.Drawing.Point(14, 72)
        MvmntRefLabel.Name = "MvmntRefLabel"
        MvmntRefLabel.Size = New System.Drawing.Size(68, 19)
        MvmntRefLabel.TabIndex = 53
        MvmntRefLabel.Text = "Mvmnt Ref:"
        '
        'DocPref1Label
        '
        Me.DocPref1Label.AutoSize = True
        Me.DocPref1Label.Location = New System.Drawing.Point(507, 117)
        Me.DocPref1Label.Name = "DocPref1Label"
        Me.DocPref1Label.Size = New System.Drawing.Size(61, 19)
        Me.DocPref1Label.TabIndex = 55
        Me.DocPref1Label.Text = "Doc Pref1:"
        '
        'DocPref2Label
        '
        Me.DocPref2Label.AutoSize = True
        Me.DocPref2Label.Location = New System.Drawing.Point(507, 145)
        Me.DocPref2Label.Name = "DocPref2Label"
        Me.DocPref2Label.Size = New System.Drawing.Size(61, 19)
        Me.DocPref2Label.TabIndex = 56
        Me.DocPref2Label.Text = "Doc Pref2:"
        '
        'DocPref3Label
        '
        Me.DocPref3Label.AutoSize = True
        Me.DocPref3Label.Location = New System.Drawing.Point(507, 173)
        Me.DocPref3Label.Name = "DocPref3Label"
        Me.DocPref3Label.Size = New System.Drawing.Size(61, 19)
        Me.DocPref3Label.TabIndex = 61
        Me.DocPref3Label.Text = "Doc Pref3:"
        '
        'DocPref4Label
        '
        Me.DocPref4Label.AutoSize = True
        Me.DocPref4Label.Location = New System.Drawing.Point(507, 201)
        Me.DocPref4Label.Name = "DocPref4Label"
        Me.DocPref4Label.Size = New System.Drawing.Size(61, 19)
        Me.DocPref4Label.TabIndex = 63
        Me.DocPref4Label.Text = "Doc Pref4:"
        '
        'MovDesc1Label
        '
        Me.MovDesc1Label.AutoSize = True
        Me.MovDesc1Label.Location = New System.Drawing.Point(14, 117)
        Me.MovDesc1Label.Name = "MovDesc1Label"
        Me.MovDesc1Label.Size = New System.Drawing.Size(68, 19)
        Me.MovDesc1Label.TabIndex = 66
        Me.MovDesc1Label.Text = "Mov Desc1:"
        '
        'MovDesc2Label
        '
        Me.MovDesc2Label.AutoSize = True
        Me.MovDesc2Label.Location = New System.Drawing.Point(14, 145)
        Me.MovDesc2Label.Name = "MovDesc2Label"
        Me.MovDesc2Label.Size = New System.Drawing.Size(68, 19)
        Me.MovDesc2Label.TabIndex = 68
        Me.MovDesc2Label.Text = "Mov Desc2:"
        '
        'MovDesc3Label
        '
        Me.MovDesc3Label.AutoSize = True
        Me.MovDesc3Label.Location = New System.Drawing.Point(14, 173)
        Me.MovDesc3Label.Name = "MovDesc3Label"
        Me.MovDesc3Label.Size = New System.Drawing.Size(68, 19)
        Me.MovDesc3Label.TabIndex = 70
        Me.MovDesc3Label.Text = "Mov Desc3:"
        '
        'MovDesc4Label
        '
        Me.MovDesc4Label.AutoSize = True
        Me.MovDesc4Label.Location = New System.Drawing.Point(14, 201)
        Me.MovDesc4Label.Name = "MovDesc4Label"
        Me.MovDesc4Label.Size = New System.Drawing.Size(68, 19)
        Me.MovDesc4Label.TabIndex = 72
        Me.MovDesc4Label.Text = "Mov Desc4:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(16, 240)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 54
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'AnalM9
        '
        Me.AnalM9.AutoSize = True
        Me.AnalM9.Location = New System.Drawing.Point(475, 439)
        Me.AnalM9.Name = "AnalM9"
        Me.AnalM9.Size = New System.Drawing.Size(117, 19)
        Me.AnalM9.TabIndex = 45
        Me.AnalM9.Text = "Movement Analysis 9"
        '
        'AnalM8
        '
        Me.AnalM8.AutoSize = True
        Me.AnalM8.Location = New System.Drawing.Point(475, 413)
        Me.AnalM8.Name = "AnalM8"
        Me.AnalM8.Size = New System.Drawing.Size(117, 19)
        Me.AnalM8.TabIndex = 46
        Me.AnalM8.Text = "Movement Analysis 8"
        '
        'AnalM7
        '
        Me.AnalM7.AutoSize = True
        Me.AnalM7.Location = New System.Drawing.Point(475, 387)
        Me.AnalM7.Name = "AnalM7"
        Me.AnalM7.Size = New System.Drawing.Size(117, 19)
        Me.AnalM7.TabIndex = 44
        Me.AnalM7.Text = "Movement Analysis 7"
        '
        'AnalM6
        '
        Me.AnalM6.AutoSize = True
        Me.AnalM6.Location = New System.Drawing.Point(475, 361)
        Me.AnalM6.Name = "AnalM6"
        Me.AnalM6.Size = New System.Drawing.Size(117, 19)
        Me.AnalM6.TabIndex = 42
        Me.AnalM6.Text = "Movement Analysis 6"
        '
        'AnalM5
        '
        Me.AnalM5.AutoSize = True
        Me.AnalM5.Location = New System.Drawing.Point(475, 335)
        Me.AnalM5.Name = "AnalM5"
        Me.AnalM5.Size = New System.Drawing.Size(117, 19)
        Me.AnalM5.TabIndex = 43
        Me.AnalM5.Text = "Movement Analysis 5"
        '
        'AnalM4
        '
        Me.AnalM4.AutoSize = True
        Me.AnalM4.Location = New System.Drawing.Point(17, 438)
        Me.AnalM4.Name = "AnalM4"
        Me.AnalM4.Size = New System.Drawing.Size(117, 19)
        Me.AnalM4.TabIndex = 50
        Me.AnalM4.Text = "Movement Analysis 4"
        '
        'AnalM3
        '
        Me.AnalM3.AutoSize = True
        Me.AnalM3.Location = New System.Drawing.Point(17, 412)
        Me.AnalM3.Name = "AnalM3"
        Me.AnalM3.Size = New System.Drawing.Size(117, 19)
        Me.AnalM3.TabIndex = 51
        Me.AnalM3.Text = "Movement Analysis 3"
        '
        'AnalM2
        '
        Me.AnalM2.AutoSize = True
        Me.AnalM2.Location = New System.Drawing.Point(17, 386)
        Me.AnalM2.Name = "AnalM2"
        Me.AnalM2.Size = New System.Drawing.Size(117, 19)
        Me.AnalM2.TabIndex = 49
        Me.AnalM2.Text = "Movement Analysis 2"
        '
        'AnalM1
        '
        Me.AnalM1.AutoSize = True
        Me.AnalM1.Location = New System.Drawing.Point(17, 360)
        Me.AnalM1.Name = "AnalM1"
        Me.AnalM1.Size = New System.Drawing.Size(117, 19)
        Me.AnalM1.TabIndex = 47
        Me.AnalM1.Text = "Movement Analysis 1"
        '
        'AnalM0
        '
        Me.AnalM0.AutoSize = True
        Me.AnalM0.Location = New System.Drawing.Point(17, 333)
        Me.AnalM0.Name = "AnalM0"
        Me.AnalM0.Size = New System.Drawing.Size(117, 19)
        Me.AnalM0.TabIndex = 48
        Me.AnalM0.Text = "Movement Analysis 0"
        '
        'T9Link
        '
        Me.T9Link.AutoSize = True
        Me.T9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T9Link.BackColor = System.Drawing.Color.Transparent
        Me.T9Link.DescriptionLabel = Me.KryptonLabel10
        Me.T9Link.DescriptionTextBox = Nothing
        Me.T9Link.LinkLabel = Me.AnalM9
        Me.T9Link.LinkSourceCode = "M9"
        Me.T9Link.LinkTextBox = Me.AnalM9TextBox
        Me.T9Link.Location = New System.Drawing.Point(749, 434)
        Me.T9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T9Link.Name = "T9Link"
        Me.T9Link.Prompt = "Select Analysis Code"
        Me.T9Link.Size = New System.Drawing.Size(29, 26)
        Me.T9Link.TabIndex = 36
        Me.T9Link.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(766, 436)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 52
        Me.KryptonLabel10.Text = "..."
        '
        'AnalM9TextBox
        '
        Me.AnalM9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM9TextBox.Location = New System.Drawing.Point(647, 437)
        Me.AnalM9TextBox.Name = "AnalM9TextBox"
        Me.AnalM9TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM9TextBox.TabIndex = 26
        Me.AnalM9TextBox.Tag = """"""
        '
        'MBindingSource
        '
        Me.MBindingSource.DataSource = GetType(velvatix.BO.PI.M)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.MBindingSource, True)
        '
        'T8Link
        '
        Me.T8Link.AutoSize = True
        Me.T8Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T8Link.BackColor = System.Drawing.Color.Transparent
        Me.T8Link.DescriptionLabel = Me.KryptonLabel9
        Me.T8Link.DescriptionTextBox = Nothing
        Me.T8Link.LinkLabel = Me.AnalM8
        Me.T8Link.LinkSourceCode = "M8"
        Me.T8Link.LinkTextBox = Me.AnalM8TextBox
        Me.T8Link.Location = New System.Drawing.Point(748, 406)
        Me.T8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T8Link.Name = "T8Link"
        Me.T8Link.Prompt = "Select Analysis Code"
        Me.T8Link.Size = New System.Drawing.Size(29, 26)
        Me.T8Link.TabIndex = 37
        Me.T8Link.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(766, 410)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 52
        Me.KryptonLabel9.Text = "..."
        '
        'AnalM8TextBox
        '
        Me.AnalM8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM8TextBox.Location = New System.Drawing.Point(647, 411)
        Me.AnalM8TextBox.Name = "AnalM8TextBox"
        Me.AnalM8TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM8TextBox.TabIndex = 25
        Me.AnalM8TextBox.Tag = """"""
        '
        'T7Link
        '
        Me.T7Link.AutoSize = True
        Me.T7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T7Link.BackColor = System.Drawing.Color.Transparent
        Me.T7Link.DescriptionLabel = Me.KryptonLabel8
        Me.T7Link.DescriptionTextBox = Nothing
        Me.T7Link.LinkLabel = Me.AnalM7
        Me.T7Link.LinkSourceCode = "M7"
        Me.T7Link.LinkTextBox = Me.AnalM7TextBox
        Me.T7Link.Location = New System.Drawing.Point(748, 382)
        Me.T7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T7Link.Name = "T7Link"
        Me.T7Link.Prompt = "Select Analysis Code"
        Me.T7Link.Size = New System.Drawing.Size(29, 26)
        Me.T7Link.TabIndex = 34
        Me.T7Link.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(766, 385)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 52
        Me.KryptonLabel8.Text = "..."
        '
        'AnalM7TextBox
        '
        Me.AnalM7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM7TextBox.Location = New System.Drawing.Point(647, 385)
        Me.AnalM7TextBox.Name = "AnalM7TextBox"
        Me.AnalM7TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM7TextBox.TabIndex = 24
        Me.AnalM7TextBox.Tag = """"""
        '
        'T6Link
        '
        Me.T6Link.AutoSize = True
        Me.T6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T6Link.BackColor = System.Drawing.Color.Transparent
        Me.T6Link.DescriptionLabel = Me.KryptonLabel7
        Me.T6Link.DescriptionTextBox = Nothing
        Me.T6Link.LinkLabel = Me.AnalM6
        Me.T6Link.LinkSourceCode = "M6"
        Me.T6Link.LinkTextBox = Me.AnalM6TextBox
        Me.T6Link.Location = New System.Drawing.Point(749, 356)
        Me.T6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T6Link.Name = "T6Link"
        Me.T6Link.Prompt = "Select Analysis Code"
        Me.T6Link.Size = New System.Drawing.Size(29, 26)
        Me.T6Link.TabIndex = 35
        Me.T6Link.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(766, 359)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 52
        Me.KryptonLabel7.Text = "..."
        '
        'AnalM6TextBox
        '
        Me.AnalM6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM6TextBox.Location = New System.Drawing.Point(647, 359)
        Me.AnalM6TextBox.Name = "AnalM6TextBox"
        Me.AnalM6TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM6TextBox.TabIndex = 23
        Me.AnalM6TextBox.Tag = """"""
        '
        'T5Link
        '
        Me.T5Link.AutoSize = True
        Me.T5Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T5Link.BackColor = System.Drawing.Color.Transparent
        Me.T5Link.DescriptionLabel = Me.KryptonLabel6
        Me.T5Link.DescriptionTextBox = Nothing
        Me.T5Link.LinkLabel = Me.AnalM5
        Me.T5Link.LinkSourceCode = "M5"
        Me.T5Link.LinkTextBox = Me.AnalM5TextBox
        Me.T5Link.Location = New System.Drawing.Point(749, 330)
        Me.T5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T5Link.Name = "T5Link"
        Me.T5Link.Prompt = "Select Analysis Code"
        Me.T5Link.Size = New System.Drawing.Size(29, 26)
        Me.T5Link.TabIndex = 40
        Me.T5Link.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(766, 335)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 52
        Me.KryptonLabel6.Text = "..."
        '
        'AnalM5TextBox
        '
        Me.AnalM5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM5TextBox.Location = New System.Drawing.Point(647, 333)
        Me.AnalM5TextBox.Name = "AnalM5TextBox"
        Me.AnalM5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM5TextBox.TabIndex = 22
        Me.AnalM5TextBox.Tag = """"""
        '
        'T4Link
        '
        Me.T4Link.AutoSize = True
        Me.T4Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T4Link.BackColor = System.Drawing.Color.Transparent
        Me.T4Link.DescriptionLabel = Me.KryptonLabel5
        Me.T4Link.DescriptionTextBox = Nothing
        Me.T4Link.LinkLabel = Me.AnalM4
        Me.T4Link.LinkSourceCode = "M4"
        Me.T4Link.LinkTextBox = Me.AnalM4TextBox
        Me.T4Link.Location = New System.Drawing.Point(278, 435)
        Me.T4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T4Link.Name = "T4Link"
        Me.T4Link.Prompt = "Select Analysis Code"
        Me.T4Link.Size = New System.Drawing.Size(29, 26)
        Me.T4Link.TabIndex = 41
        Me.T4Link.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(295, 442)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(161, 19)
        Me.KryptonLabel5.TabIndex = 52
        Me.KryptonLabel5.Text = "..."
        '
        'AnalM4TextBox
        '
        Me.AnalM4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM4TextBox.Location = New System.Drawing.Point(176, 438)
        Me.AnalM4TextBox.Name = "AnalM4TextBox"
        Me.AnalM4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM4TextBox.TabIndex = 21
        Me.AnalM4TextBox.Tag = """"""
        '
        'T3Link
        '
        Me.T3Link.AutoSize = True
        Me.T3Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T3Link.BackColor = System.Drawing.Color.Transparent
        Me.T3Link.DescriptionLabel = Me.KryptonLabel4
        Me.T3Link.DescriptionTextBox = Nothing
        Me.T3Link.LinkLabel = Me.AnalM3
        Me.T3Link.LinkSourceCode = "M3"
        Me.T3Link.LinkTextBox = Me.AnalM3TextBox
        Me.T3Link.Location = New System.Drawing.Point(278, 409)
        Me.T3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T3Link.Name = "T3Link"
        Me.T3Link.Prompt = "Select Analysis Code"
        Me.T3Link.Size = New System.Drawing.Size(29, 26)
        Me.T3Link.TabIndex = 38
        Me.T3Link.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(295, 414)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(161, 19)
        Me.KryptonLabel4.TabIndex = 52
        Me.KryptonLabel4.Text = "..."
        '
        'AnalM3TextBox
        '
        Me.AnalM3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM3TextBox.Location = New System.Drawing.Point(176, 411)
        Me.AnalM3TextBox.Name = "AnalM3TextBox"
        Me.AnalM3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM3TextBox.TabIndex = 20
        Me.AnalM3TextBox.Tag = """"""
        '
        'T2Link
        '
        Me.T2Link.AutoSize = True
        Me.T2Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T2Link.BackColor = System.Drawing.Color.Transparent
        Me.T2Link.DescriptionLabel = Me.KryptonLabel3
        Me.T2Link.DescriptionTextBox = Nothing
        Me.T2Link.LinkLabel = Me.AnalM2
        Me.T2Link.LinkSourceCode = "M2"
        Me.T2Link.LinkTextBox = Me.AnalM2TextBox
        Me.T2Link.Location = New System.Drawing.Point(278, 383)
        Me.T2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T2Link.Name = "T2Link"
        Me.T2Link.Prompt = "Select Analysis Code"
        Me.T2Link.Size = New System.Drawing.Size(29, 26)
        Me.T2Link.TabIndex = 39
        Me.T2Link.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(295, 388)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(161, 19)
        Me.KryptonLabel3.TabIndex = 52
        Me.KryptonLabel3.Text = "..."
        '
        'AnalM2TextBox
        '
        Me.AnalM2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM2TextBox.Location = New System.Drawing.Point(176, 385)
        Me.AnalM2TextBox.Name = "AnalM2TextBox"
        Me.AnalM2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM2TextBox.TabIndex = 19
        Me.AnalM2TextBox.Tag = """"""
        '
        'T1Link
        '
        Me.T1Link.AutoSize = True
        Me.T1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T1Link.BackColor = System.Drawing.Color.Transparent
        Me.T1Link.DescriptionLabel = Me.KryptonLabel2
        Me.T1Link.DescriptionTextBox = Nothing
        Me.T1Link.LinkLabel = Me.AnalM1
        Me.T1Link.LinkSourceCode = "M1"
        Me.T1Link.LinkTextBox = Me.AnalM1TextBox
        Me.T1Link.Location = New System.Drawing.Point(278, 357)
        Me.T1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T1Link.Name = "T1Link"
        Me.T1Link.Prompt = "Select Analysis Code"
        Me.T1Link.Size = New System.Drawing.Size(29, 26)
        Me.T1Link.TabIndex = 32
        Me.T1Link.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(295, 364)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(161, 19)
        Me.KryptonLabel2.TabIndex = 52
        Me.KryptonLabel2.Text = "..."
        '
        'AnalM1TextBox
        '
        Me.AnalM1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM1TextBox.Location = New System.Drawing.Point(176, 360)
        Me.AnalM1TextBox.Name = "AnalM1TextBox"
        Me.AnalM1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM1TextBox.TabIndex = 18
        Me.AnalM1TextBox.Tag = """"""
        '
        'T0Link
        '
        Me.T0Link.AutoSize = True
        Me.T0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T0Link.BackColor = System.Drawing.Color.Transparent
        Me.T0Link.DescriptionLabel = Me.KryptonLabel1
        Me.T0Link.DescriptionTextBox = Nothing
        Me.T0Link.LinkLabel = Me.AnalM0
        Me.T0Link.LinkSourceCode = "M0"
        Me.T0Link.LinkTextBox = Me.AnalM0TextBox
        Me.T0Link.Location = New System.Drawing.Point(278, 331)
        Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T0Link.Name = "T0Link"
        Me.T0Link.Prompt = "Select Analysis Code"
        Me.T0Link.Size = New System.Drawing.Size(29, 26)
        Me.T0Link.TabIndex = 33
        Me.T0Link.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(295, 336)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(161, 19)
        Me.KryptonLabel1.TabIndex = 52
        Me.KryptonLabel1.Text = "..."
        '
        'AnalM0TextBox
        '
        Me.AnalM0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "AnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM0TextBox.Location = New System.Drawing.Point(176, 333)
        Me.AnalM0TextBox.Name = "AnalM0TextBox"
        Me.AnalM0TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM0TextBox.TabIndex = 17
        Me.AnalM0TextBox.Tag = """"""
        '
        'MDLink
        '
        Me.MDLink.AutoSize = True
        Me.MDLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MDLink.BackColor = System.Drawing.Color.Transparent
        Me.MDLink.DescriptionLabel = Me.KryptonLabel11
        Me.MDLink.DescriptionTextBox = Nothing
        Me.MDLink.LinkLabel = Nothing
        Me.MDLink.LinkSourceCode = "MD"
        Me.MDLink.LinkTextBox = Me.MvmntTypeTextBox
        Me.MDLink.Location = New System.Drawing.Point(277, 8)
        Me.MDLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.MDLink.Name = "MDLink"
        Me.MDLink.Prompt = "Select Journal Type"
        Me.MDLink.Size = New System.Drawing.Size(29, 26)
        Me.MDLink.TabIndex = 31
        Me.MDLink.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(304, 8)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel11.TabIndex = 20
        Me.KryptonLabel11.Text = "..."
        '
        'MvmntTypeTextBox
        '
        Me.MvmntTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MvmntType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntTypeTextBox.Location = New System.Drawing.Point(176, 8)
        Me.MvmntTypeTextBox.MaxLength = 5
        Me.MvmntTypeTextBox.Name = "MvmntTypeTextBox"
        Me.MvmntTypeTextBox.Size = New System.Drawing.Size(100, 26)
        Me.MvmntTypeTextBox.TabIndex = 0
        '
        'PRESET_ANAL_CODE
        '
        Me.PRESET_ANAL_CODE.AutoSize = True
        Me.PRESET_ANAL_CODE.CustomStyle = "stTitle"
        Me.PRESET_ANAL_CODE.Location = New System.Drawing.Point(10, 289)
        Me.PRESET_ANAL_CODE.Name = "PRESET_ANAL_CODE"
        Me.PRESET_ANAL_CODE.Size = New System.Drawing.Size(182, 27)
        Me.PRESET_ANAL_CODE.TabIndex = 24
        Me.PRESET_ANAL_CODE.Text = "Preset Analysis Code"
        '
        'MvmntType
        '
        Me.MvmntType.AutoSize = True
        Me.MvmntType.Location = New System.Drawing.Point(10, 8)
        Me.MvmntType.Name = "MvmntType"
        Me.MvmntType.Size = New System.Drawing.Size(91, 19)
        Me.MvmntType.TabIndex = 20
        Me.MvmntType.Text = "Movement Type"
        '
        'btnStartMovement
        '
        Me.btnStartMovement.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnStartMovement.Location = New System.Drawing.Point(724, 0)
        Me.btnStartMovement.Name = "btnStartMovement"
        Me.btnStartMovement.Size = New System.Drawing.Size(160, 31)
        Me.btnStartMovement.TabIndex = 12
        Me.btnStartMovement.Text = "&New Movement"
        '
        'Period
        '
        Me.Period.AutoSize = True
        Me.Period.Location = New System.Drawing.Point(520, 41)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(100, 19)
        Me.Period.TabIndex = 20
        Me.Period.Text = "Movement Period"
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(647, 41)
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PeriodTextBox.TabIndex = 2
        '
        'MvmntDateKryptonTextBox
        '
        Me.MvmntDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MvmntDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntDateKryptonTextBox.Location = New System.Drawing.Point(176, 41)
        Me.MvmntDateKryptonTextBox.Name = "MvmntDateKryptonTextBox"
        Me.MvmntDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MvmntDateKryptonTextBox.TabIndex = 1
        Me.MvmntDateKryptonTextBox.Tag = ""
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnStartMovement)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 513)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(884, 31)
        Me.KryptonPanel1.TabIndex = 1
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.AutoScroll = True
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink2)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel2.Controls.Add(Me.CalendarLink5)
        Me.KryptonPanel2.Controls.Add(Me.CalendarLink4)
        Me.KryptonPanel2.Controls.Add(Me.CalendarLink3)
        Me.KryptonPanel2.Controls.Add(Me.CalendarLink2)
        Me.KryptonPanel2.Controls.Add(Me.CalendarLink1)
        Me.KryptonPanel2.Controls.Add(Me.labDate)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc4Label)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc4KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc3Label)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc3KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc2Label)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc2KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc1Label)
        Me.KryptonPanel2.Controls.Add(Me.MovDesc1KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MovDate4KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.DocPref4Label)
        Me.KryptonPanel2.Controls.Add(Me.DocPref4KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.DocPref3Label)
        Me.KryptonPanel2.Controls.Add(Me.DocPref3KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MovDate3KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MovDate2KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MovDate1KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.DocPref2Label)
        Me.KryptonPanel2.Controls.Add(Me.DocPref2KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.DocPref1Label)
        Me.KryptonPanel2.Controls.Add(Me.DocPref1KryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.ConvCodeLabel)
        Me.KryptonPanel2.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.KryptonPanel2.Controls.Add(MvmntRefLabel)
        Me.KryptonPanel2.Controls.Add(Me.MvmntRefKryptonTextBox)
        Me.KryptonPanel2.Controls.Add(MvmntDateLabel)
        Me.KryptonPanel2.Controls.Add(Me.MvmntDateKryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel2.Controls.Add(Me.AnalM9TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM8TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM7TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM6TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM5TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM4TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM3TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM2TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM1TextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM0TextBox)
        Me.KryptonPanel2.Controls.Add(Me.PeriodTextBox)
        Me.KryptonPanel2.Controls.Add(Me.MvmntTypeTextBox)
        Me.KryptonPanel2.Controls.Add(Me.AnalM9)
        Me.KryptonPanel2.Controls.Add(Me.AnalM8)
        Me.KryptonPanel2.Controls.Add(Me.AnalM7)
        Me.KryptonPanel2.Controls.Add(Me.AnalM6)
        Me.KryptonPanel2.Controls.Add(Me.AnalM5)
        Me.KryptonPanel2.Controls.Add(Me.AnalM4)
        Me.KryptonPanel2.Controls.Add(Me.AnalM3)
        Me.KryptonPanel2.Controls.Add(Me.AnalM2)
        Me.KryptonPanel2.Controls.Add(Me.AnalM1)
        Me.KryptonPanel2.Controls.Add(Me.AnalM0)
        Me.KryptonPanel2.Controls.Add(Me.T9Link)
        Me.KryptonPanel2.Controls.Add(Me.T8Link)
        Me.KryptonPanel2.Controls.Add(Me.T7Link)
        Me.KryptonPanel2.Controls.Add(Me.T6Link)
        Me.KryptonPanel2.Controls.Add(Me.T5Link)
        Me.KryptonPanel2.Controls.Add(Me.T4Link)
        Me.KryptonPanel2.Controls.Add(Me.T3Link)
        Me.KryptonPanel2.Controls.Add(Me.T2Link)
        Me.KryptonPanel2.Controls.Add(Me.T1Link)
        Me.KryptonPanel2.Controls.Add(Me.T0Link)
        Me.KryptonPanel2.Controls.Add(Me.MDLink)
        Me.KryptonPanel2.Controls.Add(Me.PRESET_ANAL_CODE)
        Me.KryptonPanel2.Controls.Add(Me.Period)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPanel2.Controls.Add(Me.MvmntType)
        Me.KryptonPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(884, 513)
        Me.KryptonPanel2.TabIndex = 0
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(300, 238)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel12.TabIndex = 79
        Me.KryptonLabel12.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "Period"
        Me.QueryLink2.LinkTextBox = Me.PeriodTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(749, 37)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Analysis Code"
        Me.QueryLink2.Size = New System.Drawing.Size(22, 26)
        Me.QueryLink2.TabIndex = 78
        Me.QueryLink2.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CN"
        Me.QueryLink1.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(283, 233)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Analysis Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 26)
        Me.QueryLink1.TabIndex = 78
        Me.QueryLink1.TabStop = False
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(176, 237)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 8
        '
        'CalendarLink5
        '
        Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink5.DateTextBox = Me.MovDate4KryptonTextBox
        Me.CalendarLink5.LinkLabel = Nothing
        Me.CalendarLink5.Location = New System.Drawing.Point(853, 198)
        Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink5.Name = "CalendarLink5"
        Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink5.TabIndex = 77
        Me.CalendarLink5.TabStop = False
        '
        'MovDate4KryptonTextBox
        '
        Me.MovDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDate4KryptonTextBox.Location = New System.Drawing.Point(776, 198)
        Me.MovDate4KryptonTextBox.Name = "MovDate4KryptonTextBox"
        Me.MovDate4KryptonTextBox.Size = New System.Drawing.Size(77, 22)
        Me.MovDate4KryptonTextBox.TabIndex = 16
        Me.MovDate4KryptonTextBox.Tag = ""
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.MovDate3KryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(853, 170)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 77
        Me.CalendarLink4.TabStop = False
        '
        'MovDate3KryptonTextBox
        '
        Me.MovDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDate3KryptonTextBox.Location = New System.Drawing.Point(776, 170)
        Me.MovDate3KryptonTextBox.Name = "MovDate3KryptonTextBox"
        Me.MovDate3KryptonTextBox.Size = New System.Drawing.Size(77, 22)
        Me.MovDate3KryptonTextBox.TabIndex = 14
        Me.MovDate3KryptonTextBox.Tag = ""
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.MovDate2KryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(853, 142)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 77
        Me.CalendarLink3.TabStop = False
        '
        'MovDate2KryptonTextBox
        '
        Me.MovDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDate2KryptonTextBox.Location = New System.Drawing.Point(776, 142)
        Me.MovDate2KryptonTextBox.Name = "MovDate2KryptonTextBox"
        Me.MovDate2KryptonTextBox.Size = New System.Drawing.Size(77, 22)
        Me.MovDate2KryptonTextBox.TabIndex = 12
        Me.MovDate2KryptonTextBox.Tag = ""
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.MovDate1KryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(853, 114)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 77
        Me.CalendarLink2.TabStop = False
        '
        'MovDate1KryptonTextBox
        '
        Me.MovDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDate1KryptonTextBox.Location = New System.Drawing.Point(776, 114)
        Me.MovDate1KryptonTextBox.Name = "MovDate1KryptonTextBox"
        Me.MovDate1KryptonTextBox.Size = New System.Drawing.Size(77, 22)
        Me.MovDate1KryptonTextBox.TabIndex = 10
        Me.MovDate1KryptonTextBox.Tag = ""
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.MvmntDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(276, 41)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 76
        Me.CalendarLink1.TabStop = False
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.Location = New System.Drawing.Point(773, 78)
        Me.labDate.Name = "lbDate"
        Me.labDate.Size = New System.Drawing.Size(34, 19)
        Me.labDate.TabIndex = 75
        Me.labDate.Text = "Date"
        '
        'MovDesc4KryptonTextBox
        '
        Me.MovDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDesc4KryptonTextBox.Location = New System.Drawing.Point(176, 198)
        Me.MovDesc4KryptonTextBox.Name = "MovDesc4KryptonTextBox"
        Me.MovDesc4KryptonTextBox.Size = New System.Drawing.Size(313, 22)
        Me.MovDesc4KryptonTextBox.TabIndex = 7
        '
        'MovDesc3KryptonTextBox
        '
        Me.MovDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDesc3KryptonTextBox.Location = New System.Drawing.Point(176, 170)
        Me.MovDesc3KryptonTextBox.Name = "MovDesc3KryptonTextBox"
        Me.MovDesc3KryptonTextBox.Size = New System.Drawing.Size(313, 22)
        Me.MovDesc3KryptonTextBox.TabIndex = 6
        '
        'MovDesc2KryptonTextBox
        '
        Me.MovDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDesc2KryptonTextBox.Location = New System.Drawing.Point(176, 142)
        Me.MovDesc2KryptonTextBox.Name = "MovDesc2KryptonTextBox"
        Me.MovDesc2KryptonTextBox.Size = New System.Drawing.Size(313, 22)
        Me.MovDesc2KryptonTextBox.TabIndex = 5
        '
        'MovDesc1KryptonTextBox
        '
        Me.MovDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MovDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDesc1KryptonTextBox.Location = New System.Drawing.Point(176, 114)
        Me.MovDesc1KryptonTextBox.Name = "MovDesc1KryptonTextBox"
        Me.MovDesc1KryptonTextBox.Size = New System.Drawing.Size(313, 22)
        Me.MovDesc1KryptonTextBox.TabIndex = 4
        '
        'DocPref4KryptonTextBox
        '
        Me.DocPref4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "DocPref4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocPref4KryptonTextBox.Location = New System.Drawing.Point(617, 198)
        Me.DocPref4KryptonTextBox.Name = "DocPref4KryptonTextBox"
        Me.DocPref4KryptonTextBox.Size = New System.Drawing.Size(130, 22)
        Me.DocPref4KryptonTextBox.TabIndex = 15
        '
        'DocPref3KryptonTextBox
        '
        Me.DocPref3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "DocPref3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocPref3KryptonTextBox.Location = New System.Drawing.Point(617, 170)
        Me.DocPref3KryptonTextBox.Name = "DocPref3KryptonTextBox"
        Me.DocPref3KryptonTextBox.Size = New System.Drawing.Size(130, 22)
        Me.DocPref3KryptonTextBox.TabIndex = 13
        '
        'DocPref2KryptonTextBox
        '
        Me.DocPref2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "DocPref2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocPref2KryptonTextBox.Location = New System.Drawing.Point(617, 142)
        Me.DocPref2KryptonTextBox.Name = "DocPref2KryptonTextBox"
        Me.DocPref2KryptonTextBox.Size = New System.Drawing.Size(130, 22)
        Me.DocPref2KryptonTextBox.TabIndex = 11
        '
        'DocPref1KryptonTextBox
        '
        Me.DocPref1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "DocPref1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocPref1KryptonTextBox.Location = New System.Drawing.Point(617, 114)
        Me.DocPref1KryptonTextBox.Name = "DocPref1KryptonTextBox"
        Me.DocPref1KryptonTextBox.Size = New System.Drawing.Size(130, 22)
        Me.DocPref1KryptonTextBox.TabIndex = 9
        '
        'MvmntRefKryptonTextBox
        '
        Me.MvmntRefKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MBindingSource, "MvmntRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntRefKryptonTextBox.Location = New System.Drawing.Point(176, 69)
        Me.MvmntRefKryptonTextBox.Name = "MvmntRefKryptonTextBox"
        Me.MvmntRefKryptonTextBox.Size = New System.Drawing.Size(131, 22)
        Me.MvmntRefKryptonTextBox.TabIndex = 3
        '
        'ErrorProvider2
        '
        Me.ErrorProvider2.BlinkRate = 3
        Me.ErrorProvider2.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        Me.ErrorProvider2.DataSource = Me.MBindingSource
        '
        'MEMD
        '
        Me.Size = New System.Drawing.Size(886, 574)
        Me.Part.ResumeLayout(False)
        CType(Me.MBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AnalM9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T9Link As velvatix.UI.QueryLink
    Friend WithEvents T8Link As velvatix.UI.QueryLink
    Friend WithEvents T7Link As velvatix.UI.QueryLink
    Friend WithEvents T6Link As velvatix.UI.QueryLink
    Friend WithEvents T5Link As velvatix.UI.QueryLink
    Friend WithEvents T4Link As velvatix.UI.QueryLink
    Friend WithEvents T3Link As velvatix.UI.QueryLink
    Friend WithEvents T2Link As velvatix.UI.QueryLink
    Friend WithEvents T1Link As velvatix.UI.QueryLink
    Friend WithEvents T0Link As velvatix.UI.QueryLink
    Friend WithEvents MDLink As velvatix.UI.QueryLink
    Friend WithEvents PRESET_ANAL_CODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MvmntType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnStartMovement As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Period As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents AnalM8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MvmntTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MvmntDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonPanel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents MvmntRefKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocPref2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocPref1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocPref4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocPref3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink5 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MovDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MovDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MovDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MovDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocPref4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocPref3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocPref2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocPref1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ErrorProvider2 As Gizmox.WebGUI.Forms.ErrorProvider

End Class
End Namespace
