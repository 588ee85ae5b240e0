Imports velvatix.Helper

Namespace PB
Partial Public Class SDUI
    Inherits velvatix.UI.UIGenPart

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    'UIGenStart


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.QueryLink27.Location = New System.Drawing.Point(747, 51)
        Me.QueryLink27.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink27.Name = "QueryLink27"
        Me.QueryLink27.Prompt = ""
        Me.QueryLink27.Size = New System.Drawing.Size(24, 20)
        Me.QueryLink27.TabIndex = 64
        Me.QueryLink27.TabStop = False
        '
        'QueryLink23
        '
        Me.QueryLink23.AutoSize = True
        Me.QueryLink23.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink23.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink23.DescriptionLabel = Nothing
        Me.QueryLink23.DescriptionTextBox = Nothing
        Me.QueryLink23.LinkLabel = Nothing
        Me.QueryLink23.LinkSourceCode = "LI"
        Me.QueryLink23.LinkTextBox = Me.InvInterfaceTextBox
        Me.QueryLink23.Location = New System.Drawing.Point(746, 131)
        Me.QueryLink23.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink23.Name = "QueryLink23"
        Me.QueryLink23.Prompt = ""
        Me.QueryLink23.Size = New System.Drawing.Size(24, 20)
        Me.QueryLink23.TabIndex = 64
        Me.QueryLink23.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "SN"
        Me.QueryLink1.LinkTextBox = Me.SeqCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(315, 223)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(31, 20)
        Me.QueryLink1.TabIndex = 45
        Me.QueryLink1.TabStop = False
        '
        'MailLabel
        '
        Me.MailLabel.CustomStyle = "stTitle"
        Me.MailLabel.Location = New System.Drawing.Point(461, 187)
        Me.MailLabel.Name = "MailLabel"
        Me.MailLabel.Size = New System.Drawing.Size(48, 27)
        Me.MailLabel.TabIndex = 32
        Me.MailLabel.Text = "Mail"
        '
        'navCalculations
        '
        Me.navCalculations.Controls.Add(Me.CogsCodeTextBox)
        Me.navCalculations.Controls.Add(Me.Cal11Label)
        Me.navCalculations.Controls.Add(Me.Cal01Label)
        Me.navCalculations.Controls.Add(Me.Cal12Label)
        Me.navCalculations.Controls.Add(Me.Cal01)
        Me.navCalculations.Controls.Add(Me.Cal02Label)
        Me.navCalculations.Controls.Add(Me.Cal13Label)
        Me.navCalculations.Controls.Add(Me.SalesVolumeCodeTextBox)
        Me.navCalculations.Controls.Add(Me.Cal03Label)
        Me.navCalculations.Controls.Add(Me.Cal14Label)
        Me.navCalculations.Controls.Add(Me.Cal02)
        Me.navCalculations.Controls.Add(Me.Cal04Label)
        Me.navCalculations.Controls.Add(Me.Cal15Label)
        Me.navCalculations.Controls.Add(Me.Cal03)
        Me.navCalculations.Controls.Add(Me.Cal05Label)
        Me.navCalculations.Controls.Add(Me.Cal16Label)
        Me.navCalculations.Controls.Add(Me.Cal04)
        Me.navCalculations.Controls.Add(Me.Cal06Label)
        Me.navCalculations.Controls.Add(Me.Cal17Label)
        Me.navCalculations.Controls.Add(Me.Cal05)
        Me.navCalculations.Controls.Add(Me.Cal07Label)
        Me.navCalculations.Controls.Add(Me.Cal06)
        Me.navCalculations.Controls.Add(Me.Cal18Label)
        Me.navCalculations.Controls.Add(Me.Cal07)
        Me.navCalculations.Controls.Add(Me.Cal08Label)
        Me.navCalculations.Controls.Add(Me.QueryLink21)
        Me.navCalculations.Controls.Add(Me.Cal08)
        Me.navCalculations.Controls.Add(Me.Cal19Label)
        Me.navCalculations.Controls.Add(Me.Cal18)
        Me.navCalculations.Controls.Add(Me.Cal09Label)
        Me.navCalculations.Controls.Add(Me.Cal09)
        Me.navCalculations.Controls.Add(Me.QueryLink11)
        Me.navCalculations.Controls.Add(Me.COGSCode)
        Me.navCalculations.Controls.Add(Me.SalesVolumeCode)
        Me.navCalculations.Controls.Add(Me.QueryLink20)
        Me.navCalculations.Controls.Add(Me.Cal20Label)
        Me.navCalculations.Controls.Add(Me.Cal19)
        Me.navCalculations.Controls.Add(Me.Cal10Label)
        Me.navCalculations.Controls.Add(Me.QueryLink10)
        Me.navCalculations.Controls.Add(Me.Cal10)
        Me.navCalculations.Controls.Add(Me.Cal20)
        Me.navCalculations.Controls.Add(Me.QueryLink19)
        Me.navCalculations.Controls.Add(Me.Cal11)
        Me.navCalculations.Controls.Add(Me.QueryLink9)
        Me.navCalculations.Controls.Add(Me.Cal12)
        Me.navCalculations.Controls.Add(Me.QueryLink18)
        Me.navCalculations.Controls.Add(Me.Cal13)
        Me.navCalculations.Controls.Add(Me.QueryLink8)
        Me.navCalculations.Controls.Add(Me.Cal14)
        Me.navCalculations.Controls.Add(Me.QueryLink17)
        Me.navCalculations.Controls.Add(Me.Cal15)
        Me.navCalculations.Controls.Add(Me.QueryLink7)
        Me.navCalculations.Controls.Add(Me.Cal16)
        Me.navCalculations.Controls.Add(Me.QueryLink16)
        Me.navCalculations.Controls.Add(Me.Cal17)
        Me.navCalculations.Controls.Add(Me.QueryLink6)
        Me.navCalculations.Controls.Add(Me.Cal01TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink15)
        Me.navCalculations.Controls.Add(Me.Cal02TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink5)
        Me.navCalculations.Controls.Add(Me.Cal03TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink14)
        Me.navCalculations.Controls.Add(Me.Cal04TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink4)
        Me.navCalculations.Controls.Add(Me.Cal05TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink13)
        Me.navCalculations.Controls.Add(Me.Cal06TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink3)
        Me.navCalculations.Controls.Add(Me.Cal07TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink12)
        Me.navCalculations.Controls.Add(Me.Cal08TextBox)
        Me.navCalculations.Controls.Add(Me.QueryLink2)
        Me.navCalculations.Controls.Add(Me.Cal09TextBox)
        Me.navCalculations.Controls.Add(Me.Cal20OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal10TextBox)
        Me.navCalculations.Controls.Add(Me.Cal19OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal11TextBox)
        Me.navCalculations.Controls.Add(Me.Cal18OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal12TextBox)
        Me.navCalculations.Controls.Add(Me.Cal17OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal13TextBox)
        Me.navCalculations.Controls.Add(Me.Cal16OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal14TextBox)
        Me.navCalculations.Controls.Add(Me.Cal15OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal15TextBox)
        Me.navCalculations.Controls.Add(Me.Cal14OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal16TextBox)
        Me.navCalculations.Controls.Add(Me.Cal13OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal17TextBox)
        Me.navCalculations.Controls.Add(Me.Cal12OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal18TextBox)
        Me.navCalculations.Controls.Add(Me.Cal11OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal19TextBox)
        Me.navCalculations.Controls.Add(Me.Cal10OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal20TextBox)
        Me.navCalculations.Controls.Add(Me.Cal09OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal01OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal08OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal02OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal07OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal03OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal06OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal04OverrideTextBox)
        Me.navCalculations.Controls.Add(Me.Cal05OverrideTextBox)
        Me.navCalculations.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navCalculations.Location = New System.Drawing.Point(0, 0)
        Me.navCalculations.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCalculations.Name = "navCalculations"
        Me.navCalculations.Size = New System.Drawing.Size(847, 378)
        Me.navCalculations.TabIndex = 1
        Me.navCalculations.Text = "Calculation"
        '
        'navAnalysis
        '
        Me.navAnalysis.Controls.Add(Me.Detail)
        Me.navAnalysis.Controls.Add(Me.Header)
        Me.navAnalysis.Controls.Add(Me.M0)
        Me.navAnalysis.Controls.Add(Me.M9)
        Me.navAnalysis.Controls.Add(Me.HAnalM0CheckBox)
        Me.navAnalysis.Controls.Add(Me.M8)
        Me.navAnalysis.Controls.Add(Me.HAnalM1CheckBox)
        Me.navAnalysis.Controls.Add(Me.M7)
        Me.navAnalysis.Controls.Add(Me.HAnalM2CheckBox)
        Me.navAnalysis.Controls.Add(Me.M6)
        Me.navAnalysis.Controls.Add(Me.HAnalM3CheckBox)
        Me.navAnalysis.Controls.Add(Me.M5)
        Me.navAnalysis.Controls.Add(Me.HAnalM4CheckBox)
        Me.navAnalysis.Controls.Add(Me.M4)
        Me.navAnalysis.Controls.Add(Me.HAnalM5CheckBox)
        Me.navAnalysis.Controls.Add(Me.M3)
        Me.navAnalysis.Controls.Add(Me.HAnalM6CheckBox)
        Me.navAnalysis.Controls.Add(Me.M2)
        Me.navAnalysis.Controls.Add(Me.HAnalM7CheckBox)
        Me.navAnalysis.Controls.Add(Me.M1)
        Me.navAnalysis.Controls.Add(Me.HAnalM8CheckBox)
        Me.navAnalysis.Controls.Add(Me.HAnalM9CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM0CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM1CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM9CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM2CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM8CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM3CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM7CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM4CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM6CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM5CheckBox)
        Me.navAnalysis.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.navAnalysis.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysis.Name = "navAnalysis"
        Me.navAnalysis.Size = New System.Drawing.Size(847, 378)
        Me.navAnalysis.TabIndex = 2
        Me.navAnalysis.Text = "Analysis"
        '
        'Detail
        '
        Me.Detail.CustomStyle = "stTitle"
        Me.Detail.Location = New System.Drawing.Point(390, 27)
        Me.Detail.Name = "Detail"
        Me.Detail.Size = New System.Drawing.Size(61, 27)
        Me.Detail.TabIndex = 61
        Me.Detail.Text = "Detail"
        '
        'Header
        '
        Me.Header.CustomStyle = "stTitle"
        Me.Header.Location = New System.Drawing.Point(238, 27)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(72, 27)
        Me.Header.TabIndex = 65
        Me.Header.Text = "Header"
        '
        'M0
        '
        Me.M0.Location = New System.Drawing.Point(72, 70)
        Me.M0.Name = "M0"
        Me.M0.Size = New System.Drawing.Size(30, 19)
        Me.M0.TabIndex = 66
        Me.M0.Text = " M0"
        '
        'M9
        '
        Me.M9.Location = New System.Drawing.Point(72, 304)
        Me.M9.Name = "M9"
        Me.M9.Size = New System.Drawing.Size(30, 19)
        Me.M9.TabIndex = 64
        Me.M9.Text = " M9"
        '
        'HAnalM0CheckBox
        '
        Me.HAnalM0CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM0CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM0CheckBox.Location = New System.Drawing.Point(262, 70)
        Me.HAnalM0CheckBox.Name = "HAnalM0CheckBox"
        Me.HAnalM0CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM0CheckBox.TabIndex = 41
        Me.HAnalM0CheckBox.Text = "_"
        '
        'M8
        '
        Me.M8.Location = New System.Drawing.Point(72, 278)
        Me.M8.Name = "M8"
        Me.M8.Size = New System.Drawing.Size(30, 19)
        Me.M8.TabIndex = 62
        Me.M8.Text = " M8"
        '
        'HAnalM1CheckBox
        '
        Me.HAnalM1CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM1CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM1CheckBox.Location = New System.Drawing.Point(262, 96)
        Me.HAnalM1CheckBox.Name = "HAnalM1CheckBox"
        Me.HAnalM1CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM1CheckBox.TabIndex = 42
        Me.HAnalM1CheckBox.Text = "_"
        '
        'M7
        '
        Me.M7.Location = New System.Drawing.Point(72, 252)
        Me.M7.Name = "M7"
        Me.M7.Size = New System.Drawing.Size(30, 19)
        Me.M7.TabIndex = 63
        Me.M7.Text = " M7"
        '
        'HAnalM2CheckBox
        '
        Me.HAnalM2CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM2CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM2CheckBox.Location = New System.Drawing.Point(262, 122)
        Me.HAnalM2CheckBox.Name = "HAnalM2CheckBox"
        Me.HAnalM2CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM2CheckBox.TabIndex = 43
        Me.HAnalM2CheckBox.Text = "_"
        '
        'M6
        '
        Me.M6.Location = New System.Drawing.Point(72, 226)
        Me.M6.Name = "M6"
        Me.M6.Size = New System.Drawing.Size(30, 19)
        Me.M6.TabIndex = 67
        Me.M6.Text = " M6"
        '
        'HAnalM3CheckBox
        '
        Me.HAnalM3CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM3CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM3CheckBox.Location = New System.Drawing.Point(262, 148)
        Me.HAnalM3CheckBox.Name = "HAnalM3CheckBox"
        Me.HAnalM3CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM3CheckBox.TabIndex = 44
        Me.HAnalM3CheckBox.Text = "_"
        '
        'M5
        '
        Me.M5.Location = New System.Drawing.Point(72, 200)
        Me.M5.Name = "M5"
        Me.M5.Size = New System.Drawing.Size(30, 19)
        Me.M5.TabIndex = 71
        Me.M5.Text = " M5"
        '
        'HAnalM4CheckBox
        '
        Me.HAnalM4CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM4CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM4CheckBox.Location = New System.Drawing.Point(262, 174)
        Me.HAnalM4CheckBox.Name = "HAnalM4CheckBox"
        Me.HAnalM4CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM4CheckBox.TabIndex = 45
        Me.HAnalM4CheckBox.Text = "_"
        '
        'M4
        '
        Me.M4.Location = New System.Drawing.Point(72, 174)
        Me.M4.Name = "M4"
        Me.M4.Size = New System.Drawing.Size(30, 19)
        Me.M4.TabIndex = 72
        Me.M4.Text = " M4"
        '
        'HAnalM5CheckBox
        '
        Me.HAnalM5CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM5CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM5CheckBox.Location = New System.Drawing.Point(262, 200)
        Me.HAnalM5CheckBox.Name = "HAnalM5CheckBox"
        Me.HAnalM5CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM5CheckBox.TabIndex = 46
        Me.HAnalM5CheckBox.Text = "_"
        '
        'M3
        '
        Me.M3.Location = New System.Drawing.Point(72, 148)
        Me.M3.Name = "M3"
        Me.M3.Size = New System.Drawing.Size(30, 19)
        Me.M3.TabIndex = 70
        Me.M3.Text = " M3"
        '
        'HAnalM6CheckBox
        '
        Me.HAnalM6CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM6CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM6CheckBox.Location = New System.Drawing.Point(262, 226)
        Me.HAnalM6CheckBox.Name = "HAnalM6CheckBox"
        Me.HAnalM6CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM6CheckBox.TabIndex = 47
        Me.HAnalM6CheckBox.Text = "_"
        '
        'M2
        '
        Me.M2.Location = New System.Drawing.Point(72, 122)
        Me.M2.Name = "M2"
        Me.M2.Size = New System.Drawing.Size(30, 19)
        Me.M2.TabIndex = 68
        Me.M2.Text = " M2"
        '
        'HAnalM7CheckBox
        '
        Me.HAnalM7CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM7CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM7CheckBox.Location = New System.Drawing.Point(262, 252)
        Me.HAnalM7CheckBox.Name = "HAnalM7CheckBox"
        Me.HAnalM7CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM7CheckBox.TabIndex = 48
        Me.HAnalM7CheckBox.Text = "_"
        '
        'M1
        '
        Me.M1.Location = New System.Drawing.Point(72, 96)
        Me.M1.Name = "M1"
        Me.M1.Size = New System.Drawing.Size(30, 19)
        Me.M1.TabIndex = 69
        Me.M1.Text = " M1"
        '
        'HAnalM8CheckBox
        '
        Me.HAnalM8CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM8CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM8CheckBox.Location = New System.Drawing.Point(262, 278)
        Me.HAnalM8CheckBox.Name = "HAnalM8CheckBox"
        Me.HAnalM8CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM8CheckBox.TabIndex = 49
        Me.HAnalM8CheckBox.Text = "_"
        '
        'HAnalM9CheckBox
        '
        Me.HAnalM9CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM9CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "HAnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM9CheckBox.Location = New System.Drawing.Point(262, 304)
        Me.HAnalM9CheckBox.Name = "HAnalM9CheckBox"
        Me.HAnalM9CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM9CheckBox.TabIndex = 50
        Me.HAnalM9CheckBox.Text = "_"
        '
        'DAnalM0CheckBox
        '
        Me.DAnalM0CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM0CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM0CheckBox.Location = New System.Drawing.Point(415, 70)
        Me.DAnalM0CheckBox.Name = "DAnalM0CheckBox"
        Me.DAnalM0CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM0CheckBox.TabIndex = 51
        Me.DAnalM0CheckBox.Text = "_"
        '
        'DAnalM1CheckBox
        '
        Me.DAnalM1CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM1CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM1CheckBox.Location = New System.Drawing.Point(415, 96)
        Me.DAnalM1CheckBox.Name = "DAnalM1CheckBox"
        Me.DAnalM1CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM1CheckBox.TabIndex = 52
        Me.DAnalM1CheckBox.Text = "_"
        '
        'DAnalM9CheckBox
        '
        Me.DAnalM9CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM9CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM9CheckBox.Location = New System.Drawing.Point(415, 304)
        Me.DAnalM9CheckBox.Name = "DAnalM9CheckBox"
        Me.DAnalM9CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM9CheckBox.TabIndex = 60
        Me.DAnalM9CheckBox.Text = "_"
        '
        'DAnalM2CheckBox
        '
        Me.DAnalM2CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM2CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM2CheckBox.Location = New System.Drawing.Point(415, 122)
        Me.DAnalM2CheckBox.Name = "DAnalM2CheckBox"
        Me.DAnalM2CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM2CheckBox.TabIndex = 53
        Me.DAnalM2CheckBox.Text = "_"
        '
        'DAnalM8CheckBox
        '
        Me.DAnalM8CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM8CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM8CheckBox.Location = New System.Drawing.Point(415, 278)
        Me.DAnalM8CheckBox.Name = "DAnalM8CheckBox"
        Me.DAnalM8CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM8CheckBox.TabIndex = 59
        Me.DAnalM8CheckBox.Text = "_"
        '
        'DAnalM3CheckBox
        '
        Me.DAnalM3CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM3CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM3CheckBox.Location = New System.Drawing.Point(415, 148)
        Me.DAnalM3CheckBox.Name = "DAnalM3CheckBox"
        Me.DAnalM3CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM3CheckBox.TabIndex = 54
        Me.DAnalM3CheckBox.Text = "_"
        '
        'DAnalM7CheckBox
        '
        Me.DAnalM7CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM7CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM7CheckBox.Location = New System.Drawing.Point(415, 252)
        Me.DAnalM7CheckBox.Name = "DAnalM7CheckBox"
        Me.DAnalM7CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM7CheckBox.TabIndex = 58
        Me.DAnalM7CheckBox.Text = "_"
        '
        'DAnalM4CheckBox
        '
        Me.DAnalM4CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM4CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM4CheckBox.Location = New System.Drawing.Point(415, 174)
        Me.DAnalM4CheckBox.Name = "DAnalM4CheckBox"
        Me.DAnalM4CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM4CheckBox.TabIndex = 55
        Me.DAnalM4CheckBox.Text = "_"
        '
        'DAnalM6CheckBox
        '
        Me.DAnalM6CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM6CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM6CheckBox.Location = New System.Drawing.Point(415, 226)
        Me.DAnalM6CheckBox.Name = "DAnalM6CheckBox"
        Me.DAnalM6CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM6CheckBox.TabIndex = 57
        Me.DAnalM6CheckBox.Text = "_"
        '
        'DAnalM5CheckBox
        '
        Me.DAnalM5CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM5CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SDBindingSource, "DAnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM5CheckBox.Location = New System.Drawing.Point(415, 200)
        Me.DAnalM5CheckBox.Name = "DAnalM5CheckBox"
        Me.DAnalM5CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM5CheckBox.TabIndex = 56
        Me.DAnalM5CheckBox.Text = "_"
        '
        'navExtDesc
        '
        Me.navExtDesc.Controls.Add(Me.ExText2DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExText2DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExText1DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExText1DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExCustCode2DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExCustCode2DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExCustCode1DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExCustCode1DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExVal5DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExVal5DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExVal4DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExVal4DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExVal3DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExVal3DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExVal2DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExVal2DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExVal1DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExVal1DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExDate5DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExDate5DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExDate4DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExDate4DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExDate3DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExDate3DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExDate2DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExDate2DescKryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExDate1DescLabel)
        Me.navExtDesc.Controls.Add(Me.ExDate1DescKryptonTextBox)
        Me.navExtDesc.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navExtDesc.Location = New System.Drawing.Point(0, 0)
        Me.navExtDesc.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExtDesc.Name = "navExtDesc"
        Me.navExtDesc.Size = New System.Drawing.Size(847, 378)
        Me.navExtDesc.TabIndex = 3
        Me.navExtDesc.Text = "Extended Desc"
        '
        'ExText2DescKryptonTextBox
        '
        Me.ExText2DescKryptonTextBox.AllowDrag = False
        Me.ExText2DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExText2Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExText2DescKryptonTextBox.Location = New System.Drawing.Point(571, 226)
        Me.ExText2DescKryptonTextBox.MaxLength = 25
        Me.ExText2DescKryptonTextBox.Name = "ExText2DescKryptonTextBox"
        Me.ExText2DescKryptonTextBox.Size = New System.Drawing.Size(207, 22)
        Me.ExText2DescKryptonTextBox.TabIndex = 13
        '
        'ExText1DescKryptonTextBox
        '
        Me.ExText1DescKryptonTextBox.AllowDrag = False
        Me.ExText1DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExText1Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExText1DescKryptonTextBox.Location = New System.Drawing.Point(173, 229)
        Me.ExText1DescKryptonTextBox.MaxLength = 25
        Me.ExText1DescKryptonTextBox.Name = "ExText1DescKryptonTextBox"
    End Sub

#End Region

End Class
End Namespace
