Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEJD
    Inherits velvatix.UI.cmdUIPart
    Private components As System.ComponentModel.IContainer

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
        Me.components = New System.ComponentModel.Container()
        Me.DocNumPref1Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumPref2Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumPref3Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumPref4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumber1Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumber2Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumber3Label = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumber4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.btnStartJournal = New Gizmox.WebGUI.Forms.Button()
        Me.JournalTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.JBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.JOURNAL_TYPE = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PRESET_ANAL_CODE = New Gizmox.WebGUI.Forms.Label()
        Me.lbT0 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT9 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.DocNumPref1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNumPref2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNumPref3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNumPref4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNumber1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNumber2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNumber3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocNumber4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.T9Link = New velvatix.UI.QueryLink()
        Me.T8Link = New velvatix.UI.QueryLink()
        Me.T7Link = New velvatix.UI.QueryLink()
        Me.T6Link = New velvatix.UI.QueryLink()
        Me.T5Link = New velvatix.UI.QueryLink()
        Me.T4Link = New velvatix.UI.QueryLink()
        Me.T3Link = New velvatix.UI.QueryLink()
        Me.T2Link = New velvatix.UI.QueryLink()
        Me.T1Link = New velvatix.UI.QueryLink()
        Me.T0Link = New velvatix.UI.QueryLink()
        Me.JDLink = New velvatix.UI.QueryLink()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.Part.SuspendLayout()
        CType(Me.JBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.Panel1)
        Me.Part.Controls.Add(Me.KryptonPanel1)
        Me.Part.Controls.Add(Me.KryptonLabel10)
        Me.Part.Controls.Add(Me.KryptonLabel9)
        Me.Part.Controls.Add(Me.KryptonLabel8)
        Me.Part.Controls.Add(Me.KryptonLabel7)
        Me.Part.Controls.Add(Me.KryptonLabel6)
        Me.Part.Controls.Add(Me.KryptonLabel5)
        Me.Part.Controls.Add(Me.KryptonLabel4)
        Me.Part.Controls.Add(Me.KryptonLabel3)
        Me.Part.Controls.Add(Me.KryptonLabel2)
        Me.Part.Controls.Add(Me.KryptonLabel1)
        Me.Part.Controls.Add(Me.lbT9)
        Me.Part.Controls.Add(Me.lbT8)
        Me.Part.Controls.Add(Me.lbT7)
        Me.Part.Controls.Add(Me.lbT6)
        Me.Part.Controls.Add(Me.lbT5)
        Me.Part.Controls.Add(Me.lbT4)
        Me.Part.Controls.Add(Me.lbT3)
        Me.Part.Controls.Add(Me.lbT2)
        Me.Part.Controls.Add(Me.lbT1)
        Me.Part.Controls.Add(Me.lbT0)
        Me.Part.Controls.Add(Me.T9Link)
        Me.Part.Controls.Add(Me.T8Link)
        Me.Part.Controls.Add(Me.T7Link)
        Me.Part.Controls.Add(Me.T6Link)
        Me.Part.Controls.Add(Me.T5Link)
        Me.Part.Controls.Add(Me.T4Link)
        Me.Part.Controls.Add(Me.T3Link)
        Me.Part.Controls.Add(Me.T2Link)
        Me.Part.Controls.Add(Me.T1Link)
        Me.Part.Controls.Add(Me.T0Link)
        Me.Part.Controls.Add(Me.JDLink)
        Me.Part.Controls.Add(Me.PRESET_ANAL_CODE)
        Me.Part.Controls.Add(Me.AnalT9TextBox)
        Me.Part.Controls.Add(Me.AnalT8TextBox)
        Me.Part.Controls.Add(Me.AnalT7TextBox)
        Me.Part.Controls.Add(Me.AnalT6TextBox)
        Me.Part.Controls.Add(Me.AnalT5TextBox)
        Me.Part.Controls.Add(Me.AnalT4TextBox)
        Me.Part.Controls.Add(Me.AnalT3TextBox)
        Me.Part.Controls.Add(Me.AnalT2TextBox)
        Me.Part.Controls.Add(Me.AnalT1TextBox)
        Me.Part.Controls.Add(Me.AnalT0TextBox)
        Me.Part.Controls.Add(Me.KryptonLabel11)
        Me.Part.Controls.Add(Me.JOURNAL_TYPE)
        Me.Part.Controls.Add(Me.JournalTypeTextBox)
        Me.Part.Size = New System.Drawing.Size(902, 689)
        Me.Part.Tag = """"""
        '
        'DocNumPref1Label
        '
        Me.DocNumPref1Label.Location = New System.Drawing.Point(17, 15)
        Me.DocNumPref1Label.Name = "DocNumPref1Label"
        Me.DocNumPref1Label.Size = New System.Drawing.Size(89, 19)
        Me.DocNumPref1Label.TabIndex = 48
        Me.DocNumPref1Label.Text = "Doc Num Pref1:"
        '
        'DocNumPref2Label
        '
        Me.DocNumPref2Label.Location = New System.Drawing.Point(17, 43)
        Me.DocNumPref2Label.Name = "DocNumPref2Label"
        Me.DocNumPref2Label.Size = New System.Drawing.Size(89, 19)
        Me.DocNumPref2Label.TabIndex = 50
        Me.DocNumPref2Label.Text = "Doc Num Pref2:"
        '
        'DocNumPref3Label
        '
        Me.DocNumPref3Label.Location = New System.Drawing.Point(17, 71)
        Me.DocNumPref3Label.Name = "DocNumPref3Label"
        Me.DocNumPref3Label.Size = New System.Drawing.Size(89, 19)
        Me.DocNumPref3Label.TabIndex = 52
        Me.DocNumPref3Label.Text = "Doc Num Pref3:"
        '
        'DocNumPref4Label
        '
        Me.DocNumPref4Label.Location = New System.Drawing.Point(17, 99)
        Me.DocNumPref4Label.Name = "DocNumPref4Label"
        Me.DocNumPref4Label.Size = New System.Drawing.Size(89, 19)
        Me.DocNumPref4Label.TabIndex = 54
        Me.DocNumPref4Label.Text = "Doc Num Pref4:"
        '
        'ExtDate1Label
        '
        Me.ExtDate1Label.Location = New System.Drawing.Point(496, 15)
        Me.ExtDate1Label.Name = "ExtDate1Label"
        Me.ExtDate1Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate1Label.TabIndex = 56
        Me.ExtDate1Label.Text = "Ext Date1:"
        '
        'ExtDate2Label
        '
        Me.ExtDate2Label.Location = New System.Drawing.Point(496, 43)
        Me.ExtDate2Label.Name = "ExtDate2Label"
        Me.ExtDate2Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate2Label.TabIndex = 58
        Me.ExtDate2Label.Text = "Ext Date2:"
        '
        'ExtDate3Label
        '
        Me.ExtDate3Label.Location = New System.Drawing.Point(496, 71)
        Me.ExtDate3Label.Name = "ExtDate3Label"
        Me.ExtDate3Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate3Label.TabIndex = 60
        Me.ExtDate3Label.Text = "Ext Date3:"
        '
        'ExtDate4Label
        '
        Me.ExtDate4Label.Location = New System.Drawing.Point(496, 99)
        Me.ExtDate4Label.Name = "ExtDate4Label"
        Me.ExtDate4Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate4Label.TabIndex = 62
        Me.ExtDate4Label.Text = "Ext Date4:"
        '
        'DocNumber1Label
        '
        Me.DocNumber1Label.Location = New System.Drawing.Point(17, 139)
        Me.DocNumber1Label.Name = "DocNumber1Label"
        Me.DocNumber1Label.Size = New System.Drawing.Size(83, 19)
        Me.DocNumber1Label.TabIndex = 64
        Me.DocNumber1Label.Text = "Doc Number1:"
        '
        'DocNumber2Label
        '
        Me.DocNumber2Label.Location = New System.Drawing.Point(17, 167)
        Me.DocNumber2Label.Name = "DocNumber2Label"
        Me.DocNumber2Label.Size = New System.Drawing.Size(83, 19)
        Me.DocNumber2Label.TabIndex = 66
        Me.DocNumber2Label.Text = "Doc Number2:"
        '
        'DocNumber3Label
        '
        Me.DocNumber3Label.Location = New System.Drawing.Point(496, 139)
        Me.DocNumber3Label.Name = "DocNumber3Label"
        Me.DocNumber3Label.Size = New System.Drawing.Size(83, 19)
        Me.DocNumber3Label.TabIndex = 68
        Me.DocNumber3Label.Text = "Doc Number3:"
        '
        'DocNumber4Label
        '
        Me.DocNumber4Label.Location = New System.Drawing.Point(496, 167)
        Me.DocNumber4Label.Name = "DocNumber4Label"
        Me.DocNumber4Label.Size = New System.Drawing.Size(83, 19)
        Me.DocNumber4Label.TabIndex = 70
        Me.DocNumber4Label.Text = "Doc Number4:"
        '
        'ExtDesc1Label
        '
        Me.ExtDesc1Label.Location = New System.Drawing.Point(17, 210)
        Me.ExtDesc1Label.Name = "ExtDesc1Label"
        Me.ExtDesc1Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc1Label.TabIndex = 72
        Me.ExtDesc1Label.Text = "Ext Desc1:"
        '
        'ExtDesc2Label
        '
        Me.ExtDesc2Label.Location = New System.Drawing.Point(17, 238)
        Me.ExtDesc2Label.Name = "ExtDesc2Label"
        Me.ExtDesc2Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc2Label.TabIndex = 74
        Me.ExtDesc2Label.Text = "Ext Desc2:"
        '
        'ExtDesc3Label
        '
        Me.ExtDesc3Label.Location = New System.Drawing.Point(17, 266)
        Me.ExtDesc3Label.Name = "ExtDesc3Label"
        Me.ExtDesc3Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc3Label.TabIndex = 76
        Me.ExtDesc3Label.Text = "Ext Desc3:"
        '
        'ExtDesc4Label
        '
        Me.ExtDesc4Label.Location = New System.Drawing.Point(17, 294)
        Me.ExtDesc4Label.Name = "ExtDesc4Label"
        Me.ExtDesc4Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc4Label.TabIndex = 78
        Me.ExtDesc4Label.Text = "Ext Desc4:"
        '
        'btnStartJournal
        '
        Me.btnStartJournal.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnStartJournal.Location = New System.Drawing.Point(702, 5)
        Me.btnStartJournal.Name = "btnStartJournal"
        Me.btnStartJournal.Size = New System.Drawing.Size(193, 43)
        Me.btnStartJournal.TabIndex = 0
        Me.btnStartJournal.Text = "&New Journal"
        '
        'JournalTypeTextBox
        '
        Me.JournalTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "JrnalType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JournalTypeTextBox.Location = New System.Drawing.Point(210, 26)
        Me.JournalTypeTextBox.MaxLength = 5
        Me.JournalTypeTextBox.Name = "JournalTypeTextBox"
        Me.JournalTypeTextBox.Size = New System.Drawing.Size(101, 26)
        Me.JournalTypeTextBox.TabIndex = 0
        '
        'JBindingSource
        '
        Me.JBindingSource.DataSource = GetType(velvatix.BO.LA.J)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.JBindingSource, True)
        '
        'JOURNAL_TYPE
        '
        Me.JOURNAL_TYPE.Location = New System.Drawing.Point(16, 29)
        Me.JOURNAL_TYPE.Name = "JOURNAL_TYPE"
        Me.JOURNAL_TYPE.Size = New System.Drawing.Size(73, 19)
        Me.JOURNAL_TYPE.TabIndex = 4
        Me.JOURNAL_TYPE.Text = "Journal Type"
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(211, 102)
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT0TextBox.TabIndex = 1
        Me.AnalT0TextBox.Tag = """"""
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(211, 128)
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT1TextBox.TabIndex = 2
        Me.AnalT1TextBox.Tag = """"""
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(211, 154)
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT2TextBox.TabIndex = 3
        Me.AnalT2TextBox.Tag = """"""
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(211, 180)
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT3TextBox.TabIndex = 4
        Me.AnalT3TextBox.Tag = """"""
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(211, 206)
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT4TextBox.TabIndex = 5
        Me.AnalT4TextBox.Tag = """"""
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(677, 105)
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT5TextBox.TabIndex = 6
        Me.AnalT5TextBox.Tag = """"""
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(677, 131)
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT6TextBox.TabIndex = 7
        Me.AnalT6TextBox.Tag = """"""
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(677, 157)
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT7TextBox.TabIndex = 8
        Me.AnalT7TextBox.Tag = """"""
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(677, 183)
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT8TextBox.TabIndex = 9
        Me.AnalT8TextBox.Tag = """"""
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(677, 209)
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT9TextBox.TabIndex = 10
        Me.AnalT9TextBox.Tag = """"""
        '
        'PRESET_ANAL_CODE
        '
        Me.PRESET_ANAL_CODE.CustomStyle = "stTitle"
        Me.PRESET_ANAL_CODE.Location = New System.Drawing.Point(17, 68)
        Me.PRESET_ANAL_CODE.Name = "PRESET_ANAL_CODE"
        Me.PRESET_ANAL_CODE.Size = New System.Drawing.Size(182, 27)
        Me.PRESET_ANAL_CODE.TabIndex = 8
        Me.PRESET_ANAL_CODE.Text = "Preset Analysis Code"
        '
        'lbT0
        '
        Me.lbT0.ClientMode = False
        Me.lbT0.LinkColor = System.Drawing.Color.Blue
        Me.lbT0.Location = New System.Drawing.Point(17, 105)
        Me.lbT0.Name = "lbT0"
        Me.lbT0.Size = New System.Drawing.Size(120, 19)
        Me.lbT0.TabIndex = 15
        Me.lbT0.Text = "Transaction Analysis 0"
        '
        'lbT1
        '
        Me.lbT1.ClientMode = False
        Me.lbT1.LinkColor = System.Drawing.Color.Blue
        Me.lbT1.Location = New System.Drawing.Point(17, 132)
        Me.lbT1.Name = "lbT1"
        Me.lbT1.Size = New System.Drawing.Size(120, 19)
        Me.lbT1.TabIndex = 15
        Me.lbT1.Text = "Transaction Analysis 1"
        '
        'lbT2
        '
        Me.lbT2.ClientMode = False
        Me.lbT2.LinkColor = System.Drawing.Color.Blue
        Me.lbT2.Location = New System.Drawing.Point(17, 158)
        Me.lbT2.Name = "lbT2"
        Me.lbT2.Size = New System.Drawing.Size(120, 19)
        Me.lbT2.TabIndex = 15
        Me.lbT2.Text = "Transaction Analysis 2"
        '
        'lbT3
        '
        Me.lbT3.ClientMode = False
        Me.lbT3.LinkColor = System.Drawing.Color.Blue
        Me.lbT3.Location = New System.Drawing.Point(17, 184)
        Me.lbT3.Name = "lbT3"
        Me.lbT3.Size = New System.Drawing.Size(120, 19)
        Me.lbT3.TabIndex = 15
        Me.lbT3.Text = "Transaction Analysis 3"
        '
        'lbT4
        '
        Me.lbT4.ClientMode = False
        Me.lbT4.LinkColor = System.Drawing.Color.Blue
        Me.lbT4.Location = New System.Drawing.Point(17, 210)
        Me.lbT4.Name = "lbT4"
        Me.lbT4.Size = New System.Drawing.Size(120, 19)
        Me.lbT4.TabIndex = 15
        Me.lbT4.Text = "Transaction Analysis 4"
        '
        'lbT5
        '
        Me.lbT5.ClientMode = False
        Me.lbT5.LinkColor = System.Drawing.Color.Blue
        Me.lbT5.Location = New System.Drawing.Point(496, 106)
        Me.lbT5.Name = "lbT5"
        Me.lbT5.Size = New System.Drawing.Size(120, 19)
        Me.lbT5.TabIndex = 15
        Me.lbT5.Text = "Transaction Analysis 5"
        '
        'lbT6
        '
        Me.lbT6.ClientMode = False
        Me.lbT6.LinkColor = System.Drawing.Color.Blue
        Me.lbT6.Location = New System.Drawing.Point(496, 132)
        Me.lbT6.Name = "lbT6"
        Me.lbT6.Size = New System.Drawing.Size(120, 19)
        Me.lbT6.TabIndex = 15
        Me.lbT6.Text = "Transaction Analysis 6"
        '
        'lbT7
        '
        Me.lbT7.ClientMode = False
        Me.lbT7.LinkColor = System.Drawing.Color.Blue
        Me.lbT7.Location = New System.Drawing.Point(496, 158)
        Me.lbT7.Name = "lbT7"
        Me.lbT7.Size = New System.Drawing.Size(120, 19)
        Me.lbT7.TabIndex = 15
        Me.lbT7.Text = "Transaction Analysis 7"
        '
        'lbT8
        '
        Me.lbT8.ClientMode = False
        Me.lbT8.LinkColor = System.Drawing.Color.Blue
        Me.lbT8.Location = New System.Drawing.Point(496, 184)
        Me.lbT8.Name = "lbT8"
        Me.lbT8.Size = New System.Drawing.Size(120, 19)
        Me.lbT8.TabIndex = 15
        Me.lbT8.Text = "Transaction Analysis 8"
        '
        'lbT9
        '
        Me.lbT9.ClientMode = False
        Me.lbT9.LinkColor = System.Drawing.Color.Blue
        Me.lbT9.Location = New System.Drawing.Point(496, 210)
        Me.lbT9.Name = "lbT9"
        Me.lbT9.Size = New System.Drawing.Size(120, 19)
        Me.lbT9.TabIndex = 15
        Me.lbT9.Text = "Transaction Analysis 9"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(339, 108)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(140, 20)
        Me.KryptonLabel1.TabIndex = 16
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(339, 137)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(140, 20)
        Me.KryptonLabel2.TabIndex = 16
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(339, 163)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(140, 20)
        Me.KryptonLabel3.TabIndex = 16
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(339, 187)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(140, 20)
        Me.KryptonLabel4.TabIndex = 16
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(339, 215)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(140, 20)
        Me.KryptonLabel5.TabIndex = 16
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(805, 114)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 16
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(805, 140)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 16
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(806, 165)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 16
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(805, 192)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 16
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(805, 218)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 16
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(345, 29)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel11.TabIndex = 4
        Me.KryptonLabel11.Text = "..."
        '
        'DocNumPref1KryptonTextBox
        '
        Me.DocNumPref1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumPref1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumPref1KryptonTextBox.Location = New System.Drawing.Point(211, 12)
        Me.DocNumPref1KryptonTextBox.Name = "DocNumPref1KryptonTextBox"
        Me.DocNumPref1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumPref1KryptonTextBox.TabIndex = 11
        '
        'DocNumPref2KryptonTextBox
        '
        Me.DocNumPref2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumPref2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumPref2KryptonTextBox.Location = New System.Drawing.Point(211, 40)
        Me.DocNumPref2KryptonTextBox.Name = "DocNumPref2KryptonTextBox"
        Me.DocNumPref2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumPref2KryptonTextBox.TabIndex = 13
        '
        'DocNumPref3KryptonTextBox
        '
        Me.DocNumPref3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumPref3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumPref3KryptonTextBox.Location = New System.Drawing.Point(211, 68)
        Me.DocNumPref3KryptonTextBox.Name = "DocNumPref3KryptonTextBox"
        Me.DocNumPref3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumPref3KryptonTextBox.TabIndex = 15
        '
        'DocNumPref4KryptonTextBox
        '
        Me.DocNumPref4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumPref4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumPref4KryptonTextBox.Location = New System.Drawing.Point(211, 96)
        Me.DocNumPref4KryptonTextBox.Name = "DocNumPref4KryptonTextBox"
        Me.DocNumPref4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumPref4KryptonTextBox.TabIndex = 17
        '
        'ExtDate1KryptonTextBox
        '
        Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(677, 12)
        Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
        Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate1KryptonTextBox.TabIndex = 12
        Me.ExtDate1KryptonTextBox.Tag = ""
        '
        'ExtDate2KryptonTextBox
        '
        Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(677, 40)
        Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
        Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate2KryptonTextBox.TabIndex = 14
        Me.ExtDate2KryptonTextBox.Tag = ""
        '
        'ExtDate3KryptonTextBox
        '
        Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(677, 68)
        Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
        Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate3KryptonTextBox.TabIndex = 16
        Me.ExtDate3KryptonTextBox.Tag = ""
        '
        'ExtDate4KryptonTextBox
        '
        Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(677, 96)
        Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
        Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate4KryptonTextBox.TabIndex = 18
        Me.ExtDate4KryptonTextBox.Tag = ""
        '
        'DocNumber1KryptonTextBox
        '
        Me.DocNumber1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumber1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumber1KryptonTextBox.Location = New System.Drawing.Point(211, 136)
        Me.DocNumber1KryptonTextBox.Name = "DocNumber1KryptonTextBox"
        Me.DocNumber1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumber1KryptonTextBox.TabIndex = 19
        '
        'DocNumber2KryptonTextBox
        '
        Me.DocNumber2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumber2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumber2KryptonTextBox.Location = New System.Drawing.Point(211, 164)
        Me.DocNumber2KryptonTextBox.Name = "DocNumber2KryptonTextBox"
        Me.DocNumber2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumber2KryptonTextBox.TabIndex = 21
        '
        'DocNumber3KryptonTextBox
        '
        Me.DocNumber3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumber3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumber3KryptonTextBox.Location = New System.Drawing.Point(677, 136)
        Me.DocNumber3KryptonTextBox.Name = "DocNumber3KryptonTextBox"
        Me.DocNumber3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumber3KryptonTextBox.TabIndex = 20
        '
        'DocNumber4KryptonTextBox
        '
        Me.DocNumber4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "DocNumber4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocNumber4KryptonTextBox.Location = New System.Drawing.Point(677, 164)
        Me.DocNumber4KryptonTextBox.Name = "DocNumber4KryptonTextBox"
        Me.DocNumber4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocNumber4KryptonTextBox.TabIndex = 22
        '
        'ExtDesc1KryptonTextBox
        '
        Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(211, 207)
        Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
        Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(566, 22)
        Me.ExtDesc1KryptonTextBox.TabIndex = 23
        '
        'ExtDesc2KryptonTextBox
        '
        Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(211, 235)
        Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
        Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(566, 22)
        Me.ExtDesc2KryptonTextBox.TabIndex = 24
        '
        'ExtDesc3KryptonTextBox
        '
        Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(211, 263)
        Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
        Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(566, 22)
        Me.ExtDesc3KryptonTextBox.TabIndex = 25
        '
        'ExtDesc4KryptonTextBox
        '
        Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(211, 291)
        Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
        Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(566, 22)
        Me.ExtDesc4KryptonTextBox.TabIndex = 26
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.ExtDate4KryptonTextBox
        Me.CalendarLink4.LinkLabel = Me.ExtDate4Label
        Me.CalendarLink4.Location = New System.Drawing.Point(777, 96)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 90
        Me.CalendarLink4.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ExtDate3KryptonTextBox
        Me.CalendarLink3.LinkLabel = Me.ExtDate3Label
        Me.CalendarLink3.Location = New System.Drawing.Point(777, 68)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 89
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ExtDate2KryptonTextBox
        Me.CalendarLink2.LinkLabel = Me.ExtDate2Label
        Me.CalendarLink2.Location = New System.Drawing.Point(777, 40)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 92
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.ExtDate1KryptonTextBox
        Me.CalendarLink1.LinkLabel = Me.ExtDate1Label
        Me.CalendarLink1.Location = New System.Drawing.Point(777, 12)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 91
        Me.CalendarLink1.TabStop = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnStartJournal)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.DockPadding.All = 5
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 606)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KryptonPanel1.Size = New System.Drawing.Size(900, 53)
        Me.KryptonPanel1.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CalendarLink4)
        Me.Panel1.Controls.Add(Me.CalendarLink3)
        Me.Panel1.Controls.Add(Me.CalendarLink2)
        Me.Panel1.Controls.Add(Me.CalendarLink1)
        Me.Panel1.Controls.Add(Me.ExtDesc4Label)
        Me.Panel1.Controls.Add(Me.ExtDesc4KryptonTextBox)
        Me.Panel1.Controls.Add(Me.ExtDesc3Label)
        Me.Panel1.Controls.Add(Me.ExtDesc3KryptonTextBox)
        Me.Panel1.Controls.Add(Me.ExtDesc2Label)
        Me.Panel1.Controls.Add(Me.ExtDesc2KryptonTextBox)
        Me.Panel1.Controls.Add(Me.ExtDesc1Label)
        Me.Panel1.Controls.Add(Me.ExtDesc1KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumber4Label)
        Me.Panel1.Controls.Add(Me.DocNumber4KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumber3Label)
        Me.Panel1.Controls.Add(Me.DocNumber3KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumber2Label)
        Me.Panel1.Controls.Add(Me.DocNumber2KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumber1Label)
        Me.Panel1.Controls.Add(Me.DocNumber1KryptonTextBox)
        Me.Panel1.Controls.Add(Me.ExtDate4Label)
        Me.Panel1.Controls.Add(Me.ExtDate4KryptonTextBox)
        Me.Panel1.Controls.Add(Me.ExtDate3Label)
        Me.Panel1.Controls.Add(Me.ExtDate3KryptonTextBox)
        Me.Panel1.Controls.Add(Me.ExtDate2Label)
        Me.Panel1.Controls.Add(Me.ExtDate2KryptonTextBox)
        Me.Panel1.Controls.Add(Me.ExtDate1Label)
        Me.Panel1.Controls.Add(Me.ExtDate1KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumPref4Label)
        Me.Panel1.Controls.Add(Me.DocNumPref4KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumPref3Label)
        Me.Panel1.Controls.Add(Me.DocNumPref3KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumPref2Label)
        Me.Panel1.Controls.Add(Me.DocNumPref2KryptonTextBox)
        Me.Panel1.Controls.Add(Me.DocNumPref1Label)
        Me.Panel1.Controls.Add(Me.DocNumPref1KryptonTextBox)
        Me.Panel1.Location = New System.Drawing.Point(0, 252)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(895, 347)
        Me.Panel1.TabIndex = 11
        '
        'T9Link
        '
        Me.T9Link.AutoSize = True
        Me.T9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T9Link.BackColor = System.Drawing.Color.Transparent
        Me.T9Link.DescriptionLabel = Me.KryptonLabel10
        Me.T9Link.LinkLabel = Me.lbT9
        Me.T9Link.LinkSourceCode = "T9"
        Me.T9Link.LinkTextBox = Me.AnalT9TextBox
        Me.T9Link.Location = New System.Drawing.Point(780, 209)
        Me.T9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T9Link.Name = "T9Link"
        Me.T9Link.Prompt = "Select Analysis Code"
        Me.T9Link.Size = New System.Drawing.Size(29, 26)
        Me.T9Link.TabIndex = 14
        Me.T9Link.TabStop = False
        '
        'T8Link
        '
        Me.T8Link.AutoSize = True
        Me.T8Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T8Link.BackColor = System.Drawing.Color.Transparent
        Me.T8Link.DescriptionLabel = Me.KryptonLabel9
        Me.T8Link.LinkLabel = Me.lbT8
        Me.T8Link.LinkSourceCode = "T8"
        Me.T8Link.LinkTextBox = Me.AnalT8TextBox
        Me.T8Link.Location = New System.Drawing.Point(779, 181)
        Me.T8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T8Link.Name = "T8Link"
        Me.T8Link.Prompt = "Select Analysis Code"
        Me.T8Link.Size = New System.Drawing.Size(29, 26)
        Me.T8Link.TabIndex = 14
        Me.T8Link.TabStop = False
        '
        'T7Link
        '
        Me.T7Link.AutoSize = True
        Me.T7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T7Link.BackColor = System.Drawing.Color.Transparent
        Me.T7Link.DescriptionLabel = Me.KryptonLabel8
        Me.T7Link.LinkLabel = Me.lbT7
        Me.T7Link.LinkSourceCode = "T7"
        Me.T7Link.LinkTextBox = Me.AnalT7TextBox
        Me.T7Link.Location = New System.Drawing.Point(779, 157)
        Me.T7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T7Link.Name = "T7Link"
        Me.T7Link.Prompt = "Select Analysis Code"
        Me.T7Link.Size = New System.Drawing.Size(29, 26)
        Me.T7Link.TabIndex = 14
        Me.T7Link.TabStop = False
        '
        'T6Link
        '
        Me.T6Link.AutoSize = True
        Me.T6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T6Link.BackColor = System.Drawing.Color.Transparent
        Me.T6Link.DescriptionLabel = Me.KryptonLabel7
        Me.T6Link.LinkLabel = Me.lbT6
        Me.T6Link.LinkSourceCode = "T6"
        Me.T6Link.LinkTextBox = Me.AnalT6TextBox
        Me.T6Link.Location = New System.Drawing.Point(780, 131)
        Me.T6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T6Link.Name = "T6Link"
        Me.T6Link.Prompt = "Select Analysis Code"
        Me.T6Link.Size = New System.Drawing.Size(29, 26)
        Me.T6Link.TabIndex = 14
        Me.T6Link.TabStop = False
        '
        'T5Link
        '
        Me.T5Link.AutoSize = True
        Me.T5Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T5Link.BackColor = System.Drawing.Color.Transparent
        Me.T5Link.DescriptionLabel = Me.KryptonLabel6
        Me.T5Link.LinkLabel = Me.lbT5
        Me.T5Link.LinkSourceCode = "T5"
        Me.T5Link.LinkTextBox = Me.AnalT5TextBox
        Me.T5Link.Location = New System.Drawing.Point(780, 105)
        Me.T5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T5Link.Name = "T5Link"
        Me.T5Link.Prompt = "Select Analysis Code"
        Me.T5Link.Size = New System.Drawing.Size(29, 26)
        Me.T5Link.TabIndex = 14
        Me.T5Link.TabStop = False
        '
        'T4Link
        '
        Me.T4Link.AutoSize = True
        Me.T4Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T4Link.BackColor = System.Drawing.Color.Transparent
        Me.T4Link.DescriptionLabel = Me.KryptonLabel5
        Me.T4Link.LinkLabel = Me.lbT4
        Me.T4Link.LinkSourceCode = "T4"
        Me.T4Link.LinkTextBox = Me.AnalT4TextBox
        Me.T4Link.Location = New System.Drawing.Point(314, 206)
        Me.T4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T4Link.Name = "T4Link"
        Me.T4Link.Prompt = "Select Analysis Code"
        Me.T4Link.Size = New System.Drawing.Size(29, 26)
        Me.T4Link.TabIndex = 14
        Me.T4Link.TabStop = False
        '
        'T3Link
        '
        Me.T3Link.AutoSize = True
        Me.T3Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T3Link.BackColor = System.Drawing.Color.Transparent
        Me.T3Link.DescriptionLabel = Me.KryptonLabel4
        Me.T3Link.LinkLabel = Me.lbT3
        Me.T3Link.LinkSourceCode = "T3"
        Me.T3Link.LinkTextBox = Me.AnalT3TextBox
        Me.T3Link.Location = New System.Drawing.Point(314, 180)
        Me.T3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T3Link.Name = "T3Link"
        Me.T3Link.Prompt = "Select Analysis Code"
        Me.T3Link.Size = New System.Drawing.Size(29, 26)
        Me.T3Link.TabIndex = 14
        Me.T3Link.TabStop = False
        '
        'T2Link
        '
        Me.T2Link.AutoSize = True
        Me.T2Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T2Link.BackColor = System.Drawing.Color.Transparent
        Me.T2Link.DescriptionLabel = Me.KryptonLabel3
        Me.T2Link.LinkLabel = Me.lbT2
        Me.T2Link.LinkSourceCode = "T2"
        Me.T2Link.LinkTextBox = Me.AnalT2TextBox
        Me.T2Link.Location = New System.Drawing.Point(314, 154)
        Me.T2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T2Link.Name = "T2Link"
        Me.T2Link.Prompt = "Select Analysis Code"
        Me.T2Link.Size = New System.Drawing.Size(29, 26)
        Me.T2Link.TabIndex = 14
        Me.T2Link.TabStop = False
        '
        'T1Link
        '
        Me.T1Link.AutoSize = True
        Me.T1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T1Link.BackColor = System.Drawing.Color.Transparent
        Me.T1Link.DescriptionLabel = Me.KryptonLabel2
        Me.T1Link.LinkLabel = Me.lbT1
        Me.T1Link.LinkSourceCode = "T1"
        Me.T1Link.LinkTextBox = Me.AnalT1TextBox
        Me.T1Link.Location = New System.Drawing.Point(314, 128)
        Me.T1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T1Link.Name = "T1Link"
        Me.T1Link.Prompt = "Select Analysis Code"
        Me.T1Link.Size = New System.Drawing.Size(29, 26)
        Me.T1Link.TabIndex = 14
        Me.T1Link.TabStop = False
        '
        'T0Link
        '
        Me.T0Link.AutoSize = True
        Me.T0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T0Link.BackColor = System.Drawing.Color.Transparent
        Me.T0Link.DescriptionLabel = Me.KryptonLabel1
        Me.T0Link.LinkLabel = Me.lbT0
        Me.T0Link.LinkSourceCode = "T0"
        Me.T0Link.LinkTextBox = Me.AnalT0TextBox
        Me.T0Link.Location = New System.Drawing.Point(314, 102)
        Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T0Link.Name = "T0Link"
        Me.T0Link.Prompt = "Select Analysis Code"
        Me.T0Link.Size = New System.Drawing.Size(29, 26)
        Me.T0Link.TabIndex = 14
        Me.T0Link.TabStop = False
        '
        'JDLink
        '
        Me.JDLink.AutoSize = True
        Me.JDLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.JDLink.BackColor = System.Drawing.Color.Transparent
        Me.JDLink.DescriptionLabel = Me.KryptonLabel11
        Me.JDLink.LinkLabel = Nothing
        Me.JDLink.LinkSourceCode = "JDJE"
        Me.JDLink.LinkTextBox = Me.JournalTypeTextBox
        Me.JDLink.Location = New System.Drawing.Point(318, 26)
        Me.JDLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.JDLink.Name = "JDLink"
        Me.JDLink.Prompt = "Select Journal Type"
        Me.JDLink.Size = New System.Drawing.Size(29, 26)
        Me.JDLink.TabIndex = 13
        Me.JDLink.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 3
        Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.DataSource = Me.JBindingSource
        '
        'JEJD
        '
        Me.Size = New System.Drawing.Size(902, 689)
        Me.Part.ResumeLayout(False)
        CType(Me.JBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnStartJournal As Gizmox.WebGUI.Forms.Button
    Friend WithEvents JOURNAL_TYPE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JournalTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PRESET_ANAL_CODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T7Link As UI.QueryLink
    Friend WithEvents T6Link As UI.QueryLink
    Friend WithEvents T5Link As UI.QueryLink
    Friend WithEvents T4Link As UI.QueryLink
    Friend WithEvents T3Link As UI.QueryLink
    Friend WithEvents T1Link As UI.QueryLink
    Friend WithEvents T0Link As UI.QueryLink
    Friend WithEvents JDLink As UI.QueryLink
    Friend WithEvents T8Link As UI.QueryLink
    Friend WithEvents T2Link As UI.QueryLink
    Friend WithEvents lbT9 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT0 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents T9Link As UI.QueryLink
    Friend WithEvents JBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink4 As UI.CalendarLink
    Friend WithEvents CalendarLink3 As UI.CalendarLink
    Friend WithEvents CalendarLink2 As UI.CalendarLink
    Friend WithEvents CalendarLink1 As UI.CalendarLink
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
    Friend WithEvents BindingSourceRefresh1 As UI.BindingSourceRefresh

End Class
End Namespace
