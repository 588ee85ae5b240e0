Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EPRUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
      Me.BaseSalaryLabel = New Gizmox.WebGUI.Forms.Label
      Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label
      Me.ApprovedDateLabel = New Gizmox.WebGUI.Forms.Label
      Me.AnalY0Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY1Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY2Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY3Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY4Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY5Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY6Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY7Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY8Label = New Gizmox.WebGUI.Forms.Label
      Me.AnalY9Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDate1Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDate2Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDate3Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDate4Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDate5Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label
      Me.ExtDesc5Label = New Gizmox.WebGUI.Forms.Label
      Me.Value16Label = New Gizmox.WebGUI.Forms.Label
      Me.Value17Label = New Gizmox.WebGUI.Forms.Label
      Me.Value18Label = New Gizmox.WebGUI.Forms.Label
      Me.Value19Label = New Gizmox.WebGUI.Forms.Label
      Me.Value20Label = New Gizmox.WebGUI.Forms.Label
      Me.Value21Label = New Gizmox.WebGUI.Forms.Label
      Me.Value22Label = New Gizmox.WebGUI.Forms.Label
      Me.Value23Label = New Gizmox.WebGUI.Forms.Label
      Me.Value24Label = New Gizmox.WebGUI.Forms.Label
      Me.Value25Label = New Gizmox.WebGUI.Forms.Label
      Me.Value26Label = New Gizmox.WebGUI.Forms.Label
      Me.Value27Label = New Gizmox.WebGUI.Forms.Label
      Me.Value28Label = New Gizmox.WebGUI.Forms.Label
      Me.Value29Label = New Gizmox.WebGUI.Forms.Label
      Me.Value30Label = New Gizmox.WebGUI.Forms.Label
      Me.JrnalNoLabel = New Gizmox.WebGUI.Forms.Label
      Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label
      Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label
      Me.TransDateLabel = New Gizmox.WebGUI.Forms.Label
      Me.TreferenceLabel = New Gizmox.WebGUI.Forms.Label
      Me.Value01Label = New Gizmox.WebGUI.Forms.Label
      Me.Value02Label = New Gizmox.WebGUI.Forms.Label
      Me.Value03Label = New Gizmox.WebGUI.Forms.Label
      Me.Value04Label = New Gizmox.WebGUI.Forms.Label
      Me.Value05Label = New Gizmox.WebGUI.Forms.Label
      Me.Value06Label = New Gizmox.WebGUI.Forms.Label
      Me.Value07Label = New Gizmox.WebGUI.Forms.Label
      Me.Value08Label = New Gizmox.WebGUI.Forms.Label
      Me.Value09Label = New Gizmox.WebGUI.Forms.Label
      Me.Value10Label = New Gizmox.WebGUI.Forms.Label
      Me.Value11Label = New Gizmox.WebGUI.Forms.Label
      Me.Value12Label = New Gizmox.WebGUI.Forms.Label
      Me.Value13Label = New Gizmox.WebGUI.Forms.Label
      Me.Value14Label = New Gizmox.WebGUI.Forms.Label
      Me.Value15Label = New Gizmox.WebGUI.Forms.Label
      Me.EPRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
      Me.JrnalNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.JrnalLineKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.TransDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.TreferenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value01KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value02KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value03KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value04KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value05KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value06KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value07KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value08KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.key = New Gizmox.WebGUI.Forms.Panel
      Me.PostedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.PostedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value09KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value11KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value12KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value13KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value14KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value15KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value16KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value17KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value18KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value19KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value20KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value21KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value22KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value23KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value24KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value25KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value26KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value27KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value28KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value29KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.Value30KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.AnalY9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.BaseSalaryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
      Me.T9Link = New velvatix.UI.QueryLink
      Me.T8Link = New velvatix.UI.QueryLink
      Me.T7Link = New velvatix.UI.QueryLink
      Me.T6Link = New velvatix.UI.QueryLink
      Me.T5Link = New velvatix.UI.QueryLink
      Me.T4Link = New velvatix.UI.QueryLink
      Me.T3Link = New velvatix.UI.QueryLink
      Me.T2Link = New velvatix.UI.QueryLink
      Me.T1Link = New velvatix.UI.QueryLink
      Me.T0Link = New velvatix.UI.QueryLink
      Me.QueryLink1 = New velvatix.UI.QueryLink
      Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label
      Me.QueryLink2 = New velvatix.UI.QueryLink
      Me.TdateLink = New velvatix.UI.CalendarLink
      Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
      Me.KryptonNavigator1 = New Gizmox.WebGUI.Forms.TabControl
      Me.navEPR = New Gizmox.WebGUI.Forms.TabPage
      Me.navExtInfo = New Gizmox.WebGUI.Forms.TabPage
      Me.CalendarLink5 = New velvatix.UI.CalendarLink
      Me.ExtDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.CalendarLink4 = New velvatix.UI.CalendarLink
      Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.CalendarLink3 = New velvatix.UI.CalendarLink
      Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.CalendarLink2 = New velvatix.UI.CalendarLink
      Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.CalendarLink1 = New velvatix.UI.CalendarLink
      Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.ExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.WP.SuspendLayout()
      Me.Part.SuspendLayout()
      CType(Me.EPRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.key.SuspendLayout()
      Me.KryptonNavigator1.SuspendLayout()
      Me.navEPR.SuspendLayout()
      Me.navExtInfo.SuspendLayout()
      Me.SuspendLayout()
      '
      'WP
      '
      Me.WP.Controls.Add(Me.KryptonNavigator1)
      Me.WP.Controls.Add(Me.key)
      Me.WP.Size = New System.Drawing.Size(1005, 634)
      '
      'Part
      '
      Me.Part.Size = New System.Drawing.Size(1007, 728)
      Me.Part.Controls.SetChildIndex(Me.WP, 0)
      '
      'BaseSalaryLabel
      '
      Me.BaseSalaryLabel.AutoSize = True
      Me.BaseSalaryLabel.Location = New System.Drawing.Point(16, 87)
      Me.BaseSalaryLabel.Name = "BaseSalaryLabel"
      Me.BaseSalaryLabel.Size = New System.Drawing.Size(85, 23)
      Me.BaseSalaryLabel.TabIndex = 89
      Me.BaseSalaryLabel.Text = "Base Salary:"
      '
      'ConvCodeLabel
      '
      Me.ConvCodeLabel.Location = New System.Drawing.Point(313, 84)
      Me.ConvCodeLabel.Name = "ConvCodeLabel"
      Me.ConvCodeLabel.Size = New System.Drawing.Size(84, 23)
      Me.ConvCodeLabel.TabIndex = 91
      Me.ConvCodeLabel.Text = "Conv Code:"
      '
      'ApprovedDateLabel
      '
      Me.ApprovedDateLabel.AutoSize = True
      Me.ApprovedDateLabel.Location = New System.Drawing.Point(501, 17)
      Me.ApprovedDateLabel.Name = "ApprovedDateLabel"
      Me.ApprovedDateLabel.Size = New System.Drawing.Size(111, 23)
      Me.ApprovedDateLabel.TabIndex = 119
      Me.ApprovedDateLabel.Text = "Approved Date:"
      '
      'AnalY0Label
      '
      Me.AnalY0Label.AutoSize = True
      Me.AnalY0Label.Location = New System.Drawing.Point(633, 123)
      Me.AnalY0Label.Name = "AnalY0Label"
      Me.AnalY0Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY0Label.TabIndex = 69
      Me.AnalY0Label.Text = "Anal Y0:"
      '
      'AnalY1Label
      '
      Me.AnalY1Label.AutoSize = True
      Me.AnalY1Label.Location = New System.Drawing.Point(633, 151)
      Me.AnalY1Label.Name = "AnalY1Label"
      Me.AnalY1Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY1Label.TabIndex = 71
      Me.AnalY1Label.Text = "Anal Y1:"
      '
      'AnalY2Label
      '
      Me.AnalY2Label.AutoSize = True
      Me.AnalY2Label.Location = New System.Drawing.Point(633, 180)
      Me.AnalY2Label.Name = "AnalY2Label"
      Me.AnalY2Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY2Label.TabIndex = 73
      Me.AnalY2Label.Text = "Anal Y2:"
      '
      'AnalY3Label
      '
      Me.AnalY3Label.AutoSize = True
      Me.AnalY3Label.Location = New System.Drawing.Point(633, 209)
      Me.AnalY3Label.Name = "AnalY3Label"
      Me.AnalY3Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY3Label.TabIndex = 75
      Me.AnalY3Label.Text = "Anal Y3:"
      '
      'AnalY4Label
      '
      Me.AnalY4Label.AutoSize = True
      Me.AnalY4Label.Location = New System.Drawing.Point(633, 237)
      Me.AnalY4Label.Name = "AnalY4Label"
      Me.AnalY4Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY4Label.TabIndex = 77
      Me.AnalY4Label.Text = "Anal Y4:"
      '
      'AnalY5Label
      '
      Me.AnalY5Label.AutoSize = True
      Me.AnalY5Label.Location = New System.Drawing.Point(633, 266)
      Me.AnalY5Label.Name = "AnalY5Label"
      Me.AnalY5Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY5Label.TabIndex = 79
      Me.AnalY5Label.Text = "Anal Y5:"
      '
      'AnalY6Label
      '
      Me.AnalY6Label.AutoSize = True
      Me.AnalY6Label.Location = New System.Drawing.Point(633, 294)
      Me.AnalY6Label.Name = "AnalY6Label"
      Me.AnalY6Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY6Label.TabIndex = 81
      Me.AnalY6Label.Text = "Anal Y6:"
      '
      'AnalY7Label
      '
      Me.AnalY7Label.AutoSize = True
      Me.AnalY7Label.Location = New System.Drawing.Point(633, 322)
      Me.AnalY7Label.Name = "AnalY7Label"
      Me.AnalY7Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY7Label.TabIndex = 83
      Me.AnalY7Label.Text = "Anal Y7:"
      '
      'AnalY8Label
      '
      Me.AnalY8Label.AutoSize = True
      Me.AnalY8Label.Location = New System.Drawing.Point(633, 350)
      Me.AnalY8Label.Name = "AnalY8Label"
      Me.AnalY8Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY8Label.TabIndex = 85
      Me.AnalY8Label.Text = "Anal Y8:"
      '
      'AnalY9Label
      '
      Me.AnalY9Label.AutoSize = True
      Me.AnalY9Label.Location = New System.Drawing.Point(633, 378)
      Me.AnalY9Label.Name = "AnalY9Label"
      Me.AnalY9Label.Size = New System.Drawing.Size(62, 23)
      Me.AnalY9Label.TabIndex = 87
      Me.AnalY9Label.Text = "Anal Y9:"
      '
      'ExtDate1Label
      '
      Me.ExtDate1Label.AutoSize = True
      Me.ExtDate1Label.Location = New System.Drawing.Point(32, 47)
      Me.ExtDate1Label.Name = "ExtDate1Label"
      Me.ExtDate1Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDate1Label.TabIndex = 0
      Me.ExtDate1Label.Text = "Ext Date1:"
      '
      'ExtDate2Label
      '
      Me.ExtDate2Label.AutoSize = True
      Me.ExtDate2Label.Location = New System.Drawing.Point(32, 75)
      Me.ExtDate2Label.Name = "ExtDate2Label"
      Me.ExtDate2Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDate2Label.TabIndex = 2
      Me.ExtDate2Label.Text = "Ext Date2:"
      '
      'ExtDate3Label
      '
      Me.ExtDate3Label.AutoSize = True
      Me.ExtDate3Label.Location = New System.Drawing.Point(32, 103)
      Me.ExtDate3Label.Name = "ExtDate3Label"
      Me.ExtDate3Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDate3Label.TabIndex = 4
      Me.ExtDate3Label.Text = "Ext Date3:"
      '
      'ExtDate4Label
      '
      Me.ExtDate4Label.AutoSize = True
      Me.ExtDate4Label.Location = New System.Drawing.Point(32, 131)
      Me.ExtDate4Label.Name = "ExtDate4Label"
      Me.ExtDate4Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDate4Label.TabIndex = 6
      Me.ExtDate4Label.Text = "Ext Date4:"
      '
      'ExtDate5Label
      '
      Me.ExtDate5Label.AutoSize = True
      Me.ExtDate5Label.Location = New System.Drawing.Point(32, 159)
      Me.ExtDate5Label.Name = "ExtDate5Label"
      Me.ExtDate5Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDate5Label.TabIndex = 8
      Me.ExtDate5Label.Text = "Ext Date5:"
      '
      'ExtDesc1Label
      '
      Me.ExtDesc1Label.AutoSize = True
      Me.ExtDesc1Label.Location = New System.Drawing.Point(32, 223)
      Me.ExtDesc1Label.Name = "ExtDesc1Label"
      Me.ExtDesc1Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDesc1Label.TabIndex = 10
      Me.ExtDesc1Label.Text = "Ext Desc1:"
      '
      'ExtDesc2Label
      '
      Me.ExtDesc2Label.AutoSize = True
      Me.ExtDesc2Label.Location = New System.Drawing.Point(32, 251)
      Me.ExtDesc2Label.Name = "ExtDesc2Label"
      Me.ExtDesc2Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDesc2Label.TabIndex = 12
      Me.ExtDesc2Label.Text = "Ext Desc2:"
      '
      'ExtDesc3Label
      '
      Me.ExtDesc3Label.AutoSize = True
      Me.ExtDesc3Label.Location = New System.Drawing.Point(32, 279)
      Me.ExtDesc3Label.Name = "ExtDesc3Label"
      Me.ExtDesc3Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDesc3Label.TabIndex = 14
      Me.ExtDesc3Label.Text = "Ext Desc3:"
      '
      'ExtDesc4Label
      '
      Me.ExtDesc4Label.AutoSize = True
      Me.ExtDesc4Label.Location = New System.Drawing.Point(32, 307)
      Me.ExtDesc4Label.Name = "ExtDesc4Label"
      Me.ExtDesc4Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDesc4Label.TabIndex = 16
      Me.ExtDesc4Label.Text = "Ext Desc4:"
      '
      'ExtDesc5Label
      '
      Me.ExtDesc5Label.AutoSize = True
      Me.ExtDesc5Label.Location = New System.Drawing.Point(32, 335)
      Me.ExtDesc5Label.Name = "ExtDesc5Label"
      Me.ExtDesc5Label.Size = New System.Drawing.Size(75, 23)
      Me.ExtDesc5Label.TabIndex = 18
      Me.ExtDesc5Label.Text = "Ext Desc5:"
      '
      'Value16Label
      '
      Me.Value16Label.Location = New System.Drawing.Point(311, 123)
      Me.Value16Label.Name = "Value16Label"
      Me.Value16Label.Size = New System.Drawing.Size(65, 23)
      Me.Value16Label.TabIndex = 39
      Me.Value16Label.Text = "Value16:"
      '
      'Value17Label
      '
      Me.Value17Label.Location = New System.Drawing.Point(311, 151)
      Me.Value17Label.Name = "Value17Label"
      Me.Value17Label.Size = New System.Drawing.Size(65, 23)
      Me.Value17Label.TabIndex = 41
      Me.Value17Label.Text = "Value17:"
      '
      'Value18Label
      '
      Me.Value18Label.Location = New System.Drawing.Point(311, 180)
      Me.Value18Label.Name = "Value18Label"
      Me.Value18Label.Size = New System.Drawing.Size(65, 23)
      Me.Value18Label.TabIndex = 43
      Me.Value18Label.Text = "Value18:"
      '
      'Value19Label
      '
      Me.Value19Label.Location = New System.Drawing.Point(311, 209)
      Me.Value19Label.Name = "Value19Label"
      Me.Value19Label.Size = New System.Drawing.Size(65, 23)
      Me.Value19Label.TabIndex = 45
      Me.Value19Label.Text = "Value19:"
      '
      'Value20Label
      '
      Me.Value20Label.Location = New System.Drawing.Point(311, 237)
      Me.Value20Label.Name = "Value20Label"
      Me.Value20Label.Size = New System.Drawing.Size(65, 23)
      Me.Value20Label.TabIndex = 47
      Me.Value20Label.Text = "Value20:"
      '
      'Value21Label
      '
      Me.Value21Label.Location = New System.Drawing.Point(310, 263)
      Me.Value21Label.Name = "Value21Label"
      Me.Value21Label.Size = New System.Drawing.Size(65, 23)
      Me.Value21Label.TabIndex = 49
      Me.Value21Label.Text = "Value21:"
      '
      'Value22Label
      '
      Me.Value22Label.Location = New System.Drawing.Point(310, 291)
      Me.Value22Label.Name = "Value22Label"
      Me.Value22Label.Size = New System.Drawing.Size(65, 23)
      Me.Value22Label.TabIndex = 51
      Me.Value22Label.Text = "Value22:"
      '
      'Value23Label
      '
      Me.Value23Label.Location = New System.Drawing.Point(310, 319)
      Me.Value23Label.Name = "Value23Label"
      Me.Value23Label.Size = New System.Drawing.Size(65, 23)
      Me.Value23Label.TabIndex = 53
      Me.Value23Label.Text = "Value23:"
      '
      'Value24Label
      '
      Me.Value24Label.Location = New System.Drawing.Point(310, 347)
      Me.Value24Label.Name = "Value24Label"
      Me.Value24Label.Size = New System.Drawing.Size(65, 23)
      Me.Value24Label.TabIndex = 55
      Me.Value24Label.Text = "Value24:"
      '
      'Value25Label
      '
      Me.Value25Label.Location = New System.Drawing.Point(310, 375)
      Me.Value25Label.Name = "Value25Label"
      Me.Value25Label.Size = New System.Drawing.Size(65, 23)
      Me.Value25Label.TabIndex = 57
      Me.Value25Label.Text = "Value25:"
      '
      'Value26Label
      '
      Me.Value26Label.Location = New System.Drawing.Point(310, 405)
      Me.Value26Label.Name = "Value26Label"
      Me.Value26Label.Size = New System.Drawing.Size(65, 23)
      Me.Value26Label.TabIndex = 59
      Me.Value26Label.Text = "Value26:"
      '
      'Value27Label
      '
      Me.Value27Label.Location = New System.Drawing.Point(310, 433)
      Me.Value27Label.Name = "Value27Label"
      Me.Value27Label.Size = New System.Drawing.Size(65, 23)
      Me.Value27Label.TabIndex = 61
      Me.Value27Label.Text = "Value27:"
      '
      'Value28Label
      '
      Me.Value28Label.Location = New System.Drawing.Point(310, 461)
      Me.Value28Label.Name = "Value28Label"
      Me.Value28Label.Size = New System.Drawing.Size(65, 23)
      Me.Value28Label.TabIndex = 63
      Me.Value28Label.Text = "Value28:"
      '
      'Value29Label
      '
      Me.Value29Label.Location = New System.Drawing.Point(310, 487)
      Me.Value29Label.Name = "Value29Label"
      Me.Value29Label.Size = New System.Drawing.Size(65, 23)
      Me.Value29Label.TabIndex = 65
      Me.Value29Label.Text = "Value29:"
      '
      'Value30Label
      '
      Me.Value30Label.Location = New System.Drawing.Point(310, 515)
      Me.Value30Label.Name = "Value30Label"
      Me.Value30Label.Size = New System.Drawing.Size(65, 23)
      Me.Value30Label.TabIndex = 67
      Me.Value30Label.Text = "Value30:"
      '
      'JrnalNoLabel
      '
      Me.JrnalNoLabel.AutoSize = True
      Me.JrnalNoLabel.Location = New System.Drawing.Point(40, 14)
      Me.JrnalNoLabel.Name = "JrnalNoLabel"
      Me.JrnalNoLabel.Size = New System.Drawing.Size(67, 23)
      Me.JrnalNoLabel.TabIndex = 0
      Me.JrnalNoLabel.Text = "Jrnal No:"
      '
      'DescriptnLabel
      '
      Me.DescriptnLabel.Location = New System.Drawing.Point(310, 41)
      Me.DescriptnLabel.Name = "DescriptnLabel"
      Me.DescriptnLabel.Size = New System.Drawing.Size(75, 23)
      Me.DescriptnLabel.TabIndex = 4
      Me.DescriptnLabel.Text = "Descriptn:"
      '
      'PeriodLabel
      '
      Me.PeriodLabel.AutoSize = True
      Me.PeriodLabel.Location = New System.Drawing.Point(16, 13)
      Me.PeriodLabel.Name = "PeriodLabel"
      Me.PeriodLabel.Size = New System.Drawing.Size(55, 23)
      Me.PeriodLabel.TabIndex = 6
      Me.PeriodLabel.Text = "Period:"
      '
      'TransDateLabel
      '
      Me.TransDateLabel.Location = New System.Drawing.Point(310, 13)
      Me.TransDateLabel.Name = "TransDateLabel"
      Me.TransDateLabel.Size = New System.Drawing.Size(82, 23)
      Me.TransDateLabel.TabIndex = 8
      Me.TransDateLabel.Text = "Trans Date:"
      '
      'TreferenceLabel
      '
      Me.TreferenceLabel.AutoSize = True
      Me.TreferenceLabel.Location = New System.Drawing.Point(16, 41)
      Me.TreferenceLabel.Name = "TreferenceLabel"
      Me.TreferenceLabel.Size = New System.Drawing.Size(81, 23)
      Me.TreferenceLabel.TabIndex = 10
      Me.TreferenceLabel.Text = "Treference:"
      '
      'Value01Label
      '
      Me.Value01Label.AutoSize = True
      Me.Value01Label.Location = New System.Drawing.Point(16, 120)
      Me.Value01Label.Name = "Value01Label"
      Me.Value01Label.Size = New System.Drawing.Size(65, 23)
      Me.Value01Label.TabIndex = 12
      Me.Value01Label.Text = "Value01:"
      '
      'Value02Label
      '
      Me.Value02Label.AutoSize = True
      Me.Value02Label.Location = New System.Drawing.Point(16, 148)
      Me.Value02Label.Name = "Value02Label"
      Me.Value02Label.Size = New System.Drawing.Size(65, 23)
      Me.Value02Label.TabIndex = 14
      Me.Value02Label.Text = "Value02:"
      '
      'Value03Label
      '
      Me.Value03Label.AutoSize = True
      Me.Value03Label.Location = New System.Drawing.Point(16, 176)
      Me.Value03Label.Name = "Value03Label"
      Me.Value03Label.Size = New System.Drawing.Size(65, 23)
      Me.Value03Label.TabIndex = 16
      Me.Value03Label.Text = "Value03:"
      '
      'Value04Label
      '
      Me.Value04Label.AutoSize = True
      Me.Value04Label.Location = New System.Drawing.Point(16, 204)
      Me.Value04Label.Name = "Value04Label"
      Me.Value04Label.Size = New System.Drawing.Size(65, 23)
      Me.Value04Label.TabIndex = 18
      Me.Value04Label.Text = "Value04:"
      '
      'Value05Label
      '
      Me.Value05Label.AutoSize = True
      Me.Value05Label.Location = New System.Drawing.Point(16, 232)
      Me.Value05Label.Name = "Value05Label"
      Me.Value05Label.Size = New System.Drawing.Size(65, 23)
      Me.Value05Label.TabIndex = 20
      Me.Value05Label.Text = "Value05:"
      '
      'Value06Label
      '
      Me.Value06Label.AutoSize = True
      Me.Value06Label.Location = New System.Drawing.Point(16, 260)
      Me.Value06Label.Name = "Value06Label"
      Me.Value06Label.Size = New System.Drawing.Size(65, 23)
      Me.Value06Label.TabIndex = 22
      Me.Value06Label.Text = "Value06:"
      '
      'Value07Label
      '
      Me.Value07Label.AutoSize = True
      Me.Value07Label.Location = New System.Drawing.Point(16, 288)
      Me.Value07Label.Name = "Value07Label"
      Me.Value07Label.Size = New System.Drawing.Size(65, 23)
      Me.Value07Label.TabIndex = 24
      Me.Value07Label.Text = "Value07:"
      '
      'Value08Label
      '
      Me.Value08Label.AutoSize = True
      Me.Value08Label.Location = New System.Drawing.Point(16, 316)
      Me.Value08Label.Name = "Value08Label"
      Me.Value08Label.Size = New System.Drawing.Size(65, 23)
      Me.Value08Label.TabIndex = 26
      Me.Value08Label.Text = "Value08:"
      '
      'Value09Label
      '
      Me.Value09Label.AutoSize = True
      Me.Value09Label.Location = New System.Drawing.Point(16, 344)
      Me.Value09Label.Name = "Value09Label"
      Me.Value09Label.Size = New System.Drawing.Size(65, 23)
      Me.Value09Label.TabIndex = 28
      Me.Value09Label.Text = "Value09:"
      '
      'Value10Label
      '
      Me.Value10Label.AutoSize = True
      Me.Value10Label.Location = New System.Drawing.Point(16, 372)
      Me.Value10Label.Name = "Value10Label"
      Me.Value10Label.Size = New System.Drawing.Size(65, 23)
      Me.Value10Label.TabIndex = 29
      Me.Value10Label.Text = "Value10:"
      '
      'Value11Label
      '
      Me.Value11Label.AutoSize = True
      Me.Value11Label.Location = New System.Drawing.Point(16, 400)
      Me.Value11Label.Name = "Value11Label"
      Me.Value11Label.Size = New System.Drawing.Size(65, 23)
      Me.Value11Label.TabIndex = 30
      Me.Value11Label.Text = "Value11:"
      '
      'Value12Label
      '
      Me.Value12Label.AutoSize = True
      Me.Value12Label.Location = New System.Drawing.Point(16, 428)
      Me.Value12Label.Name = "Value12Label"
      Me.Value12Label.Size = New System.Drawing.Size(65, 23)
      Me.Value12Label.TabIndex = 31
      Me.Value12Label.Text = "Value12:"
      '
      'Value13Label
      '
      Me.Value13Label.AutoSize = True
      Me.Value13Label.Location = New System.Drawing.Point(16, 456)
      Me.Value13Label.Name = "Value13Label"
      Me.Value13Label.Size = New System.Drawing.Size(65, 23)
      Me.Value13Label.TabIndex = 33
      Me.Value13Label.Text = "Value13:"
      '
      'Value14Label
      '
      Me.Value14Label.AutoSize = True
      Me.Value14Label.Location = New System.Drawing.Point(16, 486)
      Me.Value14Label.Name = "Value14Label"
      Me.Value14Label.Size = New System.Drawing.Size(65, 23)
      Me.Value14Label.TabIndex = 35
      Me.Value14Label.Text = "Value14:"
      '
      'Value15Label
      '
      Me.Value15Label.AutoSize = True
      Me.Value15Label.Location = New System.Drawing.Point(16, 516)
      Me.Value15Label.Name = "Value15Label"
      Me.Value15Label.Size = New System.Drawing.Size(65, 23)
      Me.Value15Label.TabIndex = 37
      Me.Value15Label.Text = "Value15:"
      '
      'EPRBindingSource
      '
      Me.EPRBindingSource.DataSource = GetType(velvatix.BO.HR.EPR)
      Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.EPRBindingSource, True)
      '
      'JrnalNoKryptonTextBox
      '
      Me.JrnalNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "JrnalNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.JrnalNoKryptonTextBox.Location = New System.Drawing.Point(145, 14)
      Me.JrnalNoKryptonTextBox.Name = "JrnalNoKryptonTextBox"
      Me.JrnalNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.JrnalNoKryptonTextBox.TabIndex = 1
      '
      'JrnalLineKryptonTextBox
      '
      Me.JrnalLineKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "JrnalLine", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.JrnalLineKryptonTextBox.Location = New System.Drawing.Point(251, 14)
      Me.JrnalLineKryptonTextBox.Name = "JrnalLineKryptonTextBox"
      Me.JrnalLineKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.JrnalLineKryptonTextBox.TabIndex = 3
      '
      'DescriptnKryptonTextBox
      '
      Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(483, 41)
      Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
      Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(409, 26)
      Me.DescriptnKryptonTextBox.TabIndex = 4
      '
      'PeriodKryptonTextBox
      '
      Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(174, 13)
      Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
      Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.PeriodKryptonTextBox.TabIndex = 1
      '
      'TransDateKryptonTextBox
      '
      Me.TransDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.TransDateKryptonTextBox.Location = New System.Drawing.Point(483, 13)
      Me.TransDateKryptonTextBox.Name = "TransDateKryptonTextBox"
      Me.TransDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.TransDateKryptonTextBox.TabIndex = 2
      Me.TransDateKryptonTextBox.Tag = ""
      '
      'TreferenceKryptonTextBox
      '
      Me.TreferenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.TreferenceKryptonTextBox.Location = New System.Drawing.Point(174, 41)
      Me.TreferenceKryptonTextBox.Name = "TreferenceKryptonTextBox"
      Me.TreferenceKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.TreferenceKryptonTextBox.TabIndex = 3
      '
      'Value01KryptonTextBox
      '
      Me.Value01KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value01", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value01KryptonTextBox.Location = New System.Drawing.Point(154, 120)
      Me.Value01KryptonTextBox.Name = "Value01KryptonTextBox"
      Me.Value01KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value01KryptonTextBox.TabIndex = 7
      '
      'Value02KryptonTextBox
      '
      Me.Value02KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value02", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value02KryptonTextBox.Location = New System.Drawing.Point(154, 148)
      Me.Value02KryptonTextBox.Name = "Value02KryptonTextBox"
      Me.Value02KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value02KryptonTextBox.TabIndex = 8
      '
      'Value03KryptonTextBox
      '
      Me.Value03KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value03", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value03KryptonTextBox.Location = New System.Drawing.Point(154, 176)
      Me.Value03KryptonTextBox.Name = "Value03KryptonTextBox"
      Me.Value03KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value03KryptonTextBox.TabIndex = 9
      '
      'Value04KryptonTextBox
      '
      Me.Value04KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value04", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value04KryptonTextBox.Location = New System.Drawing.Point(154, 204)
      Me.Value04KryptonTextBox.Name = "Value04KryptonTextBox"
      Me.Value04KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value04KryptonTextBox.TabIndex = 10
      '
      'Value05KryptonTextBox
      '
      Me.Value05KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value05", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value05KryptonTextBox.Location = New System.Drawing.Point(154, 232)
      Me.Value05KryptonTextBox.Name = "Value05KryptonTextBox"
      Me.Value05KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value05KryptonTextBox.TabIndex = 11
      '
      'Value06KryptonTextBox
      '
      Me.Value06KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value06", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value06KryptonTextBox.Location = New System.Drawing.Point(154, 260)
      Me.Value06KryptonTextBox.Name = "Value06KryptonTextBox"
      Me.Value06KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value06KryptonTextBox.TabIndex = 12
      '
      'Value07KryptonTextBox
      '
      Me.Value07KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value07", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value07KryptonTextBox.Location = New System.Drawing.Point(154, 288)
      Me.Value07KryptonTextBox.Name = "Value07KryptonTextBox"
      Me.Value07KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value07KryptonTextBox.TabIndex = 13
      '
      'Value08KryptonTextBox
      '
      Me.Value08KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value08", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value08KryptonTextBox.Location = New System.Drawing.Point(154, 316)
      Me.Value08KryptonTextBox.Name = "Value08KryptonTextBox"
      Me.Value08KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value08KryptonTextBox.TabIndex = 14
      '
      'key
      '
      Me.key.Controls.Add(Me.ApprovedDateLabel)
      Me.key.Controls.Add(Me.PostedDateKryptonTextBox)
      Me.key.Controls.Add(Me.PostedByKryptonTextBox)
      Me.key.Controls.Add(Me.JrnalNoLabel)
      Me.key.Controls.Add(Me.JrnalNoKryptonTextBox)
      Me.key.Controls.Add(Me.JrnalLineKryptonTextBox)
      Me.key.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
      Me.key.Location = New System.Drawing.Point(0, 0)
      Me.key.Name = "key"
      Me.key.Size = New System.Drawing.Size(1005, 52)
      Me.key.TabIndex = 0
      '
      'PostedDateKryptonTextBox
      '
      Me.PostedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "PostedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.PostedDateKryptonTextBox.Location = New System.Drawing.Point(624, 14)
      Me.PostedDateKryptonTextBox.Name = "PostedDateKryptonTextBox"
      Me.PostedDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.PostedDateKryptonTextBox.TabIndex = 120
      '
      'PostedByKryptonTextBox
      '
      Me.PostedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "PostedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.PostedByKryptonTextBox.Location = New System.Drawing.Point(755, 14)
      Me.PostedByKryptonTextBox.Name = "PostedByKryptonTextBox"
      Me.PostedByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.PostedByKryptonTextBox.TabIndex = 4
      '
      'Value09KryptonTextBox
      '
      Me.Value09KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value09", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value09KryptonTextBox.Location = New System.Drawing.Point(154, 344)
      Me.Value09KryptonTextBox.Name = "Value09KryptonTextBox"
      Me.Value09KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value09KryptonTextBox.TabIndex = 15
      '
      'Value10KryptonTextBox
      '
      Me.Value10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value10KryptonTextBox.Location = New System.Drawing.Point(154, 372)
      Me.Value10KryptonTextBox.Name = "Value10KryptonTextBox"
      Me.Value10KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value10KryptonTextBox.TabIndex = 16
      '
      'Value11KryptonTextBox
      '
      Me.Value11KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value11", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value11KryptonTextBox.Location = New System.Drawing.Point(154, 400)
      Me.Value11KryptonTextBox.Name = "Value11KryptonTextBox"
      Me.Value11KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value11KryptonTextBox.TabIndex = 17
      '
      'Value12KryptonTextBox
      '
      Me.Value12KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value12", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value12KryptonTextBox.Location = New System.Drawing.Point(154, 428)
      Me.Value12KryptonTextBox.Name = "Value12KryptonTextBox"
      Me.Value12KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value12KryptonTextBox.TabIndex = 18
      '
      'Value13KryptonTextBox
      '
      Me.Value13KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value13", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value13KryptonTextBox.Location = New System.Drawing.Point(154, 456)
      Me.Value13KryptonTextBox.Name = "Value13KryptonTextBox"
      Me.Value13KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value13KryptonTextBox.TabIndex = 19
      '
      'Value14KryptonTextBox
      '
      Me.Value14KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value14", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value14KryptonTextBox.Location = New System.Drawing.Point(154, 486)
      Me.Value14KryptonTextBox.Name = "Value14KryptonTextBox"
      Me.Value14KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value14KryptonTextBox.TabIndex = 20
      '
      'Value15KryptonTextBox
      '
      Me.Value15KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value15", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value15KryptonTextBox.Location = New System.Drawing.Point(154, 516)
      Me.Value15KryptonTextBox.Name = "Value15KryptonTextBox"
      Me.Value15KryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.Value15KryptonTextBox.TabIndex = 21
      '
      'Value16KryptonTextBox
      '
      Me.Value16KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value16", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value16KryptonTextBox.Location = New System.Drawing.Point(483, 121)
      Me.Value16KryptonTextBox.Name = "Value16KryptonTextBox"
      Me.Value16KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value16KryptonTextBox.TabIndex = 22
      '
      'Value17KryptonTextBox
      '
      Me.Value17KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value17", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value17KryptonTextBox.Location = New System.Drawing.Point(483, 149)
      Me.Value17KryptonTextBox.Name = "Value17KryptonTextBox"
      Me.Value17KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value17KryptonTextBox.TabIndex = 23
      '
      'Value18KryptonTextBox
      '
      Me.Value18KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value18", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value18KryptonTextBox.Location = New System.Drawing.Point(483, 178)
      Me.Value18KryptonTextBox.Name = "Value18KryptonTextBox"
      Me.Value18KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value18KryptonTextBox.TabIndex = 24
      '
      'Value19KryptonTextBox
      '
      Me.Value19KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value19", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value19KryptonTextBox.Location = New System.Drawing.Point(483, 207)
      Me.Value19KryptonTextBox.Name = "Value19KryptonTextBox"
      Me.Value19KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value19KryptonTextBox.TabIndex = 25
      '
      'Value20KryptonTextBox
      '
      Me.Value20KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value20", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value20KryptonTextBox.Location = New System.Drawing.Point(483, 236)
      Me.Value20KryptonTextBox.Name = "Value20KryptonTextBox"
      Me.Value20KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value20KryptonTextBox.TabIndex = 26
      '
      'Value21KryptonTextBox
      '
      Me.Value21KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value21", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value21KryptonTextBox.Location = New System.Drawing.Point(482, 265)
      Me.Value21KryptonTextBox.Name = "Value21KryptonTextBox"
      Me.Value21KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value21KryptonTextBox.TabIndex = 27
      '
      'Value22KryptonTextBox
      '
      Me.Value22KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value22", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value22KryptonTextBox.Location = New System.Drawing.Point(482, 293)
      Me.Value22KryptonTextBox.Name = "Value22KryptonTextBox"
      Me.Value22KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value22KryptonTextBox.TabIndex = 28
      '
      'Value23KryptonTextBox
      '
      Me.Value23KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value23", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value23KryptonTextBox.Location = New System.Drawing.Point(482, 321)
      Me.Value23KryptonTextBox.Name = "Value23KryptonTextBox"
      Me.Value23KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value23KryptonTextBox.TabIndex = 29
      '
      'Value24KryptonTextBox
      '
      Me.Value24KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value24", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value24KryptonTextBox.Location = New System.Drawing.Point(482, 349)
      Me.Value24KryptonTextBox.Name = "Value24KryptonTextBox"
      Me.Value24KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value24KryptonTextBox.TabIndex = 30
      '
      'Value25KryptonTextBox
      '
      Me.Value25KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value25", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value25KryptonTextBox.Location = New System.Drawing.Point(482, 377)
      Me.Value25KryptonTextBox.Name = "Value25KryptonTextBox"
      Me.Value25KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value25KryptonTextBox.TabIndex = 31
      '
      'Value26KryptonTextBox
      '
      Me.Value26KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value26", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value26KryptonTextBox.Location = New System.Drawing.Point(482, 405)
      Me.Value26KryptonTextBox.Name = "Value26KryptonTextBox"
      Me.Value26KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value26KryptonTextBox.TabIndex = 32
      '
      'Value27KryptonTextBox
      '
      Me.Value27KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value27", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value27KryptonTextBox.Location = New System.Drawing.Point(482, 433)
      Me.Value27KryptonTextBox.Name = "Value27KryptonTextBox"
      Me.Value27KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value27KryptonTextBox.TabIndex = 33
      '
      'Value28KryptonTextBox
      '
      Me.Value28KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value28", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value28KryptonTextBox.Location = New System.Drawing.Point(482, 461)
      Me.Value28KryptonTextBox.Name = "Value28KryptonTextBox"
      Me.Value28KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value28KryptonTextBox.TabIndex = 34
      '
      'Value29KryptonTextBox
      '
      Me.Value29KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value29", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value29KryptonTextBox.Location = New System.Drawing.Point(482, 489)
      Me.Value29KryptonTextBox.Name = "Value29KryptonTextBox"
      Me.Value29KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value29KryptonTextBox.TabIndex = 35
      '
      'Value30KryptonTextBox
      '
      Me.Value30KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "Value30", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.Value30KryptonTextBox.Location = New System.Drawing.Point(482, 517)
      Me.Value30KryptonTextBox.Name = "Value30KryptonTextBox"
      Me.Value30KryptonTextBox.Size = New System.Drawing.Size(117, 22)
      Me.Value30KryptonTextBox.TabIndex = 36
      '
      'AnalY0KryptonTextBox
      '
      Me.AnalY0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY0KryptonTextBox.Location = New System.Drawing.Point(764, 123)
      Me.AnalY0KryptonTextBox.Name = "AnalY0KryptonTextBox"
      Me.AnalY0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY0KryptonTextBox.TabIndex = 37
      '
      'AnalY1KryptonTextBox
      '
      Me.AnalY1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY1KryptonTextBox.Location = New System.Drawing.Point(764, 151)
      Me.AnalY1KryptonTextBox.Name = "AnalY1KryptonTextBox"
      Me.AnalY1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY1KryptonTextBox.TabIndex = 38
      '
      'AnalY2KryptonTextBox
      '
      Me.AnalY2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY2KryptonTextBox.Location = New System.Drawing.Point(764, 180)
      Me.AnalY2KryptonTextBox.Name = "AnalY2KryptonTextBox"
      Me.AnalY2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY2KryptonTextBox.TabIndex = 39
      '
      'AnalY3KryptonTextBox
      '
      Me.AnalY3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY3KryptonTextBox.Location = New System.Drawing.Point(764, 209)
      Me.AnalY3KryptonTextBox.Name = "AnalY3KryptonTextBox"
      Me.AnalY3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY3KryptonTextBox.TabIndex = 40
      '
      'AnalY4KryptonTextBox
      '
      Me.AnalY4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY4KryptonTextBox.Location = New System.Drawing.Point(764, 237)
      Me.AnalY4KryptonTextBox.Name = "AnalY4KryptonTextBox"
      Me.AnalY4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY4KryptonTextBox.TabIndex = 41
      '
      'AnalY5KryptonTextBox
      '
      Me.AnalY5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY5KryptonTextBox.Location = New System.Drawing.Point(764, 266)
      Me.AnalY5KryptonTextBox.Name = "AnalY5KryptonTextBox"
      Me.AnalY5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY5KryptonTextBox.TabIndex = 42
      '
      'AnalY6KryptonTextBox
      '
      Me.AnalY6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY6KryptonTextBox.Location = New System.Drawing.Point(764, 294)
      Me.AnalY6KryptonTextBox.Name = "AnalY6KryptonTextBox"
      Me.AnalY6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY6KryptonTextBox.TabIndex = 43
      '
      'AnalY7KryptonTextBox
      '
      Me.AnalY7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY7KryptonTextBox.Location = New System.Drawing.Point(764, 322)
      Me.AnalY7KryptonTextBox.Name = "AnalY7KryptonTextBox"
      Me.AnalY7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY7KryptonTextBox.TabIndex = 44
      '
      'AnalY8KryptonTextBox
      '
      Me.AnalY8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY8KryptonTextBox.Location = New System.Drawing.Point(764, 350)
      Me.AnalY8KryptonTextBox.Name = "AnalY8KryptonTextBox"
      Me.AnalY8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY8KryptonTextBox.TabIndex = 45
      '
      'AnalY9KryptonTextBox
      '
      Me.AnalY9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "AnalY9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.AnalY9KryptonTextBox.Location = New System.Drawing.Point(764, 378)
      Me.AnalY9KryptonTextBox.Name = "AnalY9KryptonTextBox"
      Me.AnalY9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.AnalY9KryptonTextBox.TabIndex = 46
      '
      'BaseSalaryKryptonTextBox
      '
      Me.BaseSalaryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "BaseSalary", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.BaseSalaryKryptonTextBox.Location = New System.Drawing.Point(154, 84)
      Me.BaseSalaryKryptonTextBox.Name = "BaseSalaryKryptonTextBox"
      Me.BaseSalaryKryptonTextBox.Size = New System.Drawing.Size(120, 22)
      Me.BaseSalaryKryptonTextBox.TabIndex = 5
      Me.BaseSalaryKryptonTextBox.TabStop = False
      '
      'ConvCodeKryptonTextBox
      '
      Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(483, 84)
      Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
      Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.ConvCodeKryptonTextBox.TabIndex = 6
      '
      'KryptonLabel10
      '
      Me.KryptonLabel10.Location = New System.Drawing.Point(896, 379)
      Me.KryptonLabel10.Name = "KryptonLabel10"
      Me.KryptonLabel10.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel10.TabIndex = 103
      Me.KryptonLabel10.Text = "..."
      '
      'KryptonLabel9
      '
      Me.KryptonLabel9.Location = New System.Drawing.Point(896, 353)
      Me.KryptonLabel9.Name = "KryptonLabel9"
      Me.KryptonLabel9.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel9.TabIndex = 106
      Me.KryptonLabel9.Text = "..."
      '
      'KryptonLabel8
      '
      Me.KryptonLabel8.Location = New System.Drawing.Point(896, 326)
      Me.KryptonLabel8.Name = "KryptonLabel8"
      Me.KryptonLabel8.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel8.TabIndex = 107
      Me.KryptonLabel8.Text = "..."
      '
      'KryptonLabel7
      '
      Me.KryptonLabel7.Location = New System.Drawing.Point(896, 301)
      Me.KryptonLabel7.Name = "KryptonLabel7"
      Me.KryptonLabel7.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel7.TabIndex = 104
      Me.KryptonLabel7.Text = "..."
      '
      'KryptonLabel6
      '
      Me.KryptonLabel6.Location = New System.Drawing.Point(896, 275)
      Me.KryptonLabel6.Name = "KryptonLabel6"
      Me.KryptonLabel6.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel6.TabIndex = 105
      Me.KryptonLabel6.Text = "..."
      '
      'KryptonLabel5
      '
      Me.KryptonLabel5.Location = New System.Drawing.Point(896, 248)
      Me.KryptonLabel5.Name = "KryptonLabel5"
      Me.KryptonLabel5.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel5.TabIndex = 108
      Me.KryptonLabel5.Text = "..."
      '
      'KryptonLabel4
      '
      Me.KryptonLabel4.Location = New System.Drawing.Point(896, 220)
      Me.KryptonLabel4.Name = "KryptonLabel4"
      Me.KryptonLabel4.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel4.TabIndex = 111
      Me.KryptonLabel4.Text = "..."
      '
      'KryptonLabel3
      '
      Me.KryptonLabel3.Location = New System.Drawing.Point(896, 196)
      Me.KryptonLabel3.Name = "KryptonLabel3"
      Me.KryptonLabel3.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel3.TabIndex = 112
      Me.KryptonLabel3.Text = "..."
      '
      'KryptonLabel2
      '
      Me.KryptonLabel2.Location = New System.Drawing.Point(896, 162)
      Me.KryptonLabel2.Name = "KryptonLabel2"
      Me.KryptonLabel2.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel2.TabIndex = 109
      Me.KryptonLabel2.Text = "..."
      '
      'KryptonLabel1
      '
      Me.KryptonLabel1.Location = New System.Drawing.Point(896, 130)
      Me.KryptonLabel1.Name = "KryptonLabel1"
      Me.KryptonLabel1.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel1.TabIndex = 110
      Me.KryptonLabel1.Text = "..."
      '
      'T9Link
      '
      Me.T9Link.AutoSize = True
      Me.T9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T9Link.BackColor = System.Drawing.Color.Transparent
      Me.T9Link.DescriptionLabel = Me.KryptonLabel10
      Me.T9Link.LinkLabel = Me.AnalY9Label
      Me.T9Link.LinkSourceCode = "Y9"
      Me.T9Link.LinkTextBox = Me.AnalY9KryptonTextBox
      Me.T9Link.Location = New System.Drawing.Point(871, 378)
      Me.T9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T9Link.Name = "T9Link"
      Me.T9Link.Prompt = "Select Analysis Code"
      Me.T9Link.Size = New System.Drawing.Size(29, 26)
      Me.T9Link.TabIndex = 96
      Me.T9Link.TabStop = False
      '
      'T8Link
      '
      Me.T8Link.AutoSize = True
      Me.T8Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T8Link.BackColor = System.Drawing.Color.Transparent
      Me.T8Link.DescriptionLabel = Me.KryptonLabel9
      Me.T8Link.LinkLabel = Me.AnalY8Label
      Me.T8Link.LinkSourceCode = "Y8"
      Me.T8Link.LinkTextBox = Me.AnalY8KryptonTextBox
      Me.T8Link.Location = New System.Drawing.Point(871, 348)
      Me.T8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T8Link.Name = "T8Link"
      Me.T8Link.Prompt = "Select Analysis Code"
      Me.T8Link.Size = New System.Drawing.Size(29, 26)
      Me.T8Link.TabIndex = 97
      Me.T8Link.TabStop = False
      '
      'T7Link
      '
      Me.T7Link.AutoSize = True
      Me.T7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T7Link.BackColor = System.Drawing.Color.Transparent
      Me.T7Link.DescriptionLabel = Me.KryptonLabel8
      Me.T7Link.LinkLabel = Me.AnalY7Label
      Me.T7Link.LinkSourceCode = "Y7"
      Me.T7Link.LinkTextBox = Me.AnalY7KryptonTextBox
      Me.T7Link.Location = New System.Drawing.Point(871, 318)
      Me.T7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T7Link.Name = "T7Link"
      Me.T7Link.Prompt = "Select Analysis Code"
      Me.T7Link.Size = New System.Drawing.Size(29, 26)
      Me.T7Link.TabIndex = 95
      Me.T7Link.TabStop = False
      '
      'T6Link
      '
      Me.T6Link.AutoSize = True
      Me.T6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T6Link.BackColor = System.Drawing.Color.Transparent
      Me.T6Link.DescriptionLabel = Me.KryptonLabel7
      Me.T6Link.LinkLabel = Me.AnalY6Label
      Me.T6Link.LinkSourceCode = "Y6"
      Me.T6Link.LinkTextBox = Me.AnalY6KryptonTextBox
      Me.T6Link.Location = New System.Drawing.Point(871, 292)
      Me.T6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T6Link.Name = "T6Link"
      Me.T6Link.Prompt = "Select Analysis Code"
      Me.T6Link.Size = New System.Drawing.Size(29, 26)
      Me.T6Link.TabIndex = 93
      Me.T6Link.TabStop = False
      '
      'T5Link
      '
      Me.T5Link.AutoSize = True
      Me.T5Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T5Link.BackColor = System.Drawing.Color.Transparent
      Me.T5Link.DescriptionLabel = Me.KryptonLabel6
      Me.T5Link.LinkLabel = Me.AnalY5Label
      Me.T5Link.LinkSourceCode = "Y5"
      Me.T5Link.LinkTextBox = Me.AnalY5KryptonTextBox
      Me.T5Link.Location = New System.Drawing.Point(871, 264)
      Me.T5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T5Link.Name = "T5Link"
      Me.T5Link.Prompt = "Select Analysis Code"
      Me.T5Link.Size = New System.Drawing.Size(29, 26)
      Me.T5Link.TabIndex = 94
      Me.T5Link.TabStop = False
      '
      'T4Link
      '
      Me.T4Link.AutoSize = True
      Me.T4Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T4Link.BackColor = System.Drawing.Color.Transparent
      Me.T4Link.DescriptionLabel = Me.KryptonLabel5
      Me.T4Link.LinkLabel = Me.AnalY4Label
      Me.T4Link.LinkSourceCode = "Y4"
      Me.T4Link.LinkTextBox = Me.AnalY4KryptonTextBox
      Me.T4Link.Location = New System.Drawing.Point(871, 233)
      Me.T4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T4Link.Name = "T4Link"
      Me.T4Link.Prompt = "Select Analysis Code"
      Me.T4Link.Size = New System.Drawing.Size(29, 26)
      Me.T4Link.TabIndex = 98
      Me.T4Link.TabStop = False
      '
      'T3Link
      '
      Me.T3Link.AutoSize = True
      Me.T3Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T3Link.BackColor = System.Drawing.Color.Transparent
      Me.T3Link.DescriptionLabel = Me.KryptonLabel4
      Me.T3Link.LinkLabel = Me.AnalY3Label
      Me.T3Link.LinkSourceCode = "Y3"
      Me.T3Link.LinkTextBox = Me.AnalY3KryptonTextBox
      Me.T3Link.Location = New System.Drawing.Point(871, 209)
      Me.T3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T3Link.Name = "T3Link"
      Me.T3Link.Prompt = "Select Analysis Code"
      Me.T3Link.Size = New System.Drawing.Size(29, 26)
      Me.T3Link.TabIndex = 101
      Me.T3Link.TabStop = False
      '
      'T2Link
      '
      Me.T2Link.AutoSize = True
      Me.T2Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T2Link.BackColor = System.Drawing.Color.Transparent
      Me.T2Link.DescriptionLabel = Me.KryptonLabel3
      Me.T2Link.LinkLabel = Me.AnalY2Label
      Me.T2Link.LinkSourceCode = "Y2"
      Me.T2Link.LinkTextBox = Me.AnalY2KryptonTextBox
      Me.T2Link.Location = New System.Drawing.Point(871, 183)
      Me.T2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T2Link.Name = "T2Link"
      Me.T2Link.Prompt = "Select Analysis Code"
      Me.T2Link.Size = New System.Drawing.Size(29, 26)
      Me.T2Link.TabIndex = 102
      Me.T2Link.TabStop = False
      '
      'T1Link
      '
      Me.T1Link.AutoSize = True
      Me.T1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T1Link.BackColor = System.Drawing.Color.Transparent
      Me.T1Link.DescriptionLabel = Me.KryptonLabel2
      Me.T1Link.LinkLabel = Me.AnalY1Label
      Me.T1Link.LinkSourceCode = "Y1"
      Me.T1Link.LinkTextBox = Me.AnalY1KryptonTextBox
      Me.T1Link.Location = New System.Drawing.Point(871, 149)
      Me.T1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T1Link.Name = "T1Link"
      Me.T1Link.Prompt = "Select Analysis Code"
      Me.T1Link.Size = New System.Drawing.Size(29, 26)
      Me.T1Link.TabIndex = 99
      Me.T1Link.TabStop = False
      '
      'T0Link
      '
      Me.T0Link.AutoSize = True
      Me.T0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.T0Link.BackColor = System.Drawing.Color.Transparent
      Me.T0Link.DescriptionLabel = Me.KryptonLabel1
      Me.T0Link.LinkLabel = Me.AnalY0Label
      Me.T0Link.LinkSourceCode = "Y0"
      Me.T0Link.LinkTextBox = Me.AnalY0KryptonTextBox
      Me.T0Link.Location = New System.Drawing.Point(871, 123)
      Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.T0Link.Name = "T0Link"
      Me.T0Link.Prompt = "Select Analysis Code"
      Me.T0Link.Size = New System.Drawing.Size(29, 26)
      Me.T0Link.TabIndex = 100
      Me.T0Link.TabStop = False
      '
      'QueryLink1
      '
      Me.QueryLink1.AutoSize = True
      Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
      Me.QueryLink1.DescriptionLabel = Me.KryptonLabel11
      Me.QueryLink1.LinkLabel = Nothing
      Me.QueryLink1.LinkSourceCode = "CN"
      Me.QueryLink1.LinkTextBox = Me.ConvCodeKryptonTextBox
      Me.QueryLink1.Location = New System.Drawing.Point(590, 80)
      Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.QueryLink1.Name = "QueryLink1"
      Me.QueryLink1.Prompt = "Select Analysis Code"
      Me.QueryLink1.Size = New System.Drawing.Size(29, 26)
      Me.QueryLink1.TabIndex = 100
      Me.QueryLink1.TabStop = False
      '
      'KryptonLabel11
      '
      Me.KryptonLabel11.Location = New System.Drawing.Point(615, 87)
      Me.KryptonLabel11.Name = "KryptonLabel11"
      Me.KryptonLabel11.Size = New System.Drawing.Size(21, 23)
      Me.KryptonLabel11.TabIndex = 110
      Me.KryptonLabel11.Text = "..."
      '
      'QueryLink2
      '
      Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
      Me.QueryLink2.DescriptionLabel = Nothing
      Me.QueryLink2.LinkLabel = Nothing
      Me.QueryLink2.LinkSourceCode = "Period"
      Me.QueryLink2.LinkTextBox = Me.PeriodKryptonTextBox
      Me.QueryLink2.Location = New System.Drawing.Point(281, 13)
      Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.QueryLink2.Name = "QueryLink2"
      Me.QueryLink2.Prompt = "Select Period"
      Me.QueryLink2.Size = New System.Drawing.Size(22, 26)
      Me.QueryLink2.TabIndex = 115
      Me.QueryLink2.TabStop = False
      '
      'TdateLink
      '
      Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.TdateLink.BackColor = System.Drawing.Color.Transparent
      Me.TdateLink.DateTextBox = Me.TransDateKryptonTextBox
      Me.TdateLink.LinkLabel = Nothing
      Me.TdateLink.Location = New System.Drawing.Point(583, 13)
      Me.TdateLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.TdateLink.Name = "TdateLink"
      Me.TdateLink.Size = New System.Drawing.Size(22, 22)
      Me.TdateLink.TabIndex = 116
      Me.TdateLink.TabStop = False
      '
      'KryptonNavigator1
      '
      Me.KryptonNavigator1.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
      Me.KryptonNavigator1.Controls.Add(Me.navEPR)
      Me.KryptonNavigator1.Controls.Add(Me.navExtInfo)
      Me.KryptonNavigator1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
      Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 52)
      Me.KryptonNavigator1.Name = "KryptonNavigator1"
      Me.KryptonNavigator1.SelectedIndex = 0
      Me.KryptonNavigator1.Size = New System.Drawing.Size(1005, 599)
      Me.KryptonNavigator1.TabIndex = 117
      Me.KryptonNavigator1.Text = "KryptonNavigator1"
      '
      'navEPR
      '
      Me.navEPR.Controls.Add(Me.PeriodLabel)
      Me.navEPR.Controls.Add(Me.KryptonLabel10)
      Me.navEPR.Controls.Add(Me.QueryLink2)
      Me.navEPR.Controls.Add(Me.KryptonLabel9)
      Me.navEPR.Controls.Add(Me.DescriptnKryptonTextBox)
      Me.navEPR.Controls.Add(Me.KryptonLabel8)
      Me.navEPR.Controls.Add(Me.TdateLink)
      Me.navEPR.Controls.Add(Me.KryptonLabel7)
      Me.navEPR.Controls.Add(Me.DescriptnLabel)
      Me.navEPR.Controls.Add(Me.KryptonLabel6)
      Me.navEPR.Controls.Add(Me.T9Link)
      Me.navEPR.Controls.Add(Me.KryptonLabel5)
      Me.navEPR.Controls.Add(Me.T8Link)
      Me.navEPR.Controls.Add(Me.PeriodKryptonTextBox)
      Me.navEPR.Controls.Add(Me.T7Link)
      Me.navEPR.Controls.Add(Me.KryptonLabel4)
      Me.navEPR.Controls.Add(Me.T6Link)
      Me.navEPR.Controls.Add(Me.T5Link)
      Me.navEPR.Controls.Add(Me.KryptonLabel3)
      Me.navEPR.Controls.Add(Me.AnalY9Label)
      Me.navEPR.Controls.Add(Me.TransDateKryptonTextBox)
      Me.navEPR.Controls.Add(Me.AnalY9KryptonTextBox)
      Me.navEPR.Controls.Add(Me.KryptonLabel2)
      Me.navEPR.Controls.Add(Me.AnalY8Label)
      Me.navEPR.Controls.Add(Me.TransDateLabel)
      Me.navEPR.Controls.Add(Me.AnalY8KryptonTextBox)
      Me.navEPR.Controls.Add(Me.KryptonLabel1)
      Me.navEPR.Controls.Add(Me.AnalY7Label)
      Me.navEPR.Controls.Add(Me.TreferenceKryptonTextBox)
      Me.navEPR.Controls.Add(Me.AnalY7KryptonTextBox)
      Me.navEPR.Controls.Add(Me.TreferenceLabel)
      Me.navEPR.Controls.Add(Me.AnalY6Label)
      Me.navEPR.Controls.Add(Me.BaseSalaryKryptonTextBox)
      Me.navEPR.Controls.Add(Me.AnalY6KryptonTextBox)
      Me.navEPR.Controls.Add(Me.BaseSalaryLabel)
      Me.navEPR.Controls.Add(Me.AnalY5Label)
      Me.navEPR.Controls.Add(Me.AnalY5KryptonTextBox)
      Me.navEPR.Controls.Add(Me.ConvCodeKryptonTextBox)
      Me.navEPR.Controls.Add(Me.ConvCodeLabel)
      Me.navEPR.Controls.Add(Me.Value30Label)
      Me.navEPR.Controls.Add(Me.T4Link)
      Me.navEPR.Controls.Add(Me.Value30KryptonTextBox)
      Me.navEPR.Controls.Add(Me.QueryLink1)
      Me.navEPR.Controls.Add(Me.Value29Label)
      Me.navEPR.Controls.Add(Me.T3Link)
      Me.navEPR.Controls.Add(Me.Value29KryptonTextBox)
      Me.navEPR.Controls.Add(Me.KryptonLabel11)
      Me.navEPR.Controls.Add(Me.Value28Label)
      Me.navEPR.Controls.Add(Me.T2Link)
      Me.navEPR.Controls.Add(Me.Value28KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value01Label)
      Me.navEPR.Controls.Add(Me.Value27Label)
      Me.navEPR.Controls.Add(Me.T1Link)
      Me.navEPR.Controls.Add(Me.Value27KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value01KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value26Label)
      Me.navEPR.Controls.Add(Me.T0Link)
      Me.navEPR.Controls.Add(Me.Value26KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value02KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value25Label)
      Me.navEPR.Controls.Add(Me.Value02Label)
      Me.navEPR.Controls.Add(Me.Value25KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value03KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value24Label)
      Me.navEPR.Controls.Add(Me.Value03Label)
      Me.navEPR.Controls.Add(Me.Value24KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value04KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value23Label)
      Me.navEPR.Controls.Add(Me.Value04Label)
      Me.navEPR.Controls.Add(Me.Value23KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value05KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value22Label)
      Me.navEPR.Controls.Add(Me.Value05Label)
      Me.navEPR.Controls.Add(Me.Value22KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value16KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value21Label)
      Me.navEPR.Controls.Add(Me.Value21KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value16Label)
      Me.navEPR.Controls.Add(Me.Value17KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value15Label)
      Me.navEPR.Controls.Add(Me.AnalY4Label)
      Me.navEPR.Controls.Add(Me.Value15KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value17Label)
      Me.navEPR.Controls.Add(Me.Value14Label)
      Me.navEPR.Controls.Add(Me.AnalY4KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value14KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value18KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value13Label)
      Me.navEPR.Controls.Add(Me.AnalY3Label)
      Me.navEPR.Controls.Add(Me.Value13KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value18Label)
      Me.navEPR.Controls.Add(Me.Value12Label)
      Me.navEPR.Controls.Add(Me.AnalY3KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value12KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value19KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value11Label)
      Me.navEPR.Controls.Add(Me.AnalY2Label)
      Me.navEPR.Controls.Add(Me.Value11KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value19Label)
      Me.navEPR.Controls.Add(Me.Value10Label)
      Me.navEPR.Controls.Add(Me.AnalY2KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value10KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value20KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value09Label)
      Me.navEPR.Controls.Add(Me.AnalY1Label)
      Me.navEPR.Controls.Add(Me.Value09KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value20Label)
      Me.navEPR.Controls.Add(Me.AnalY1KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value08Label)
      Me.navEPR.Controls.Add(Me.AnalY0KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value08KryptonTextBox)
      Me.navEPR.Controls.Add(Me.AnalY0Label)
      Me.navEPR.Controls.Add(Me.Value07Label)
      Me.navEPR.Controls.Add(Me.Value06KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value07KryptonTextBox)
      Me.navEPR.Controls.Add(Me.Value06Label)
      Me.navEPR.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
      Me.navEPR.Location = New System.Drawing.Point(0, 0)
      Me.navEPR.MinimumSize = New System.Drawing.Size(50, 50)
      Me.navEPR.Name = "navEPR"
      Me.navEPR.Size = New System.Drawing.Size(997, 573)
      Me.navEPR.TabIndex = 0
      Me.navEPR.Text = "Values"
      '
      'navExtInfo
      '
      Me.navExtInfo.Controls.Add(Me.CalendarLink5)
      Me.navExtInfo.Controls.Add(Me.CalendarLink4)
      Me.navExtInfo.Controls.Add(Me.CalendarLink3)
      Me.navExtInfo.Controls.Add(Me.CalendarLink2)
      Me.navExtInfo.Controls.Add(Me.CalendarLink1)
      Me.navExtInfo.Controls.Add(Me.ExtDesc5Label)
      Me.navExtInfo.Controls.Add(Me.ExtDesc5KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDesc4Label)
      Me.navExtInfo.Controls.Add(Me.ExtDesc4KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDesc3Label)
      Me.navExtInfo.Controls.Add(Me.ExtDesc3KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDesc2Label)
      Me.navExtInfo.Controls.Add(Me.ExtDesc2KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDesc1Label)
      Me.navExtInfo.Controls.Add(Me.ExtDesc1KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDate5Label)
      Me.navExtInfo.Controls.Add(Me.ExtDate5KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDate4Label)
      Me.navExtInfo.Controls.Add(Me.ExtDate4KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDate3Label)
      Me.navExtInfo.Controls.Add(Me.ExtDate3KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDate2Label)
      Me.navExtInfo.Controls.Add(Me.ExtDate2KryptonTextBox)
      Me.navExtInfo.Controls.Add(Me.ExtDate1Label)
      Me.navExtInfo.Controls.Add(Me.ExtDate1KryptonTextBox)
      Me.navExtInfo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
      Me.navExtInfo.Location = New System.Drawing.Point(0, 0)
      Me.navExtInfo.MinimumSize = New System.Drawing.Size(50, 50)
      Me.navExtInfo.Name = "navExtInfo"
      Me.navExtInfo.Size = New System.Drawing.Size(997, 573)
      Me.navExtInfo.TabIndex = 1
      Me.navExtInfo.Text = "Extended Info"
      '
      'CalendarLink5
      '
      Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
      Me.CalendarLink5.DateTextBox = Me.ExtDate5KryptonTextBox
      Me.CalendarLink5.LinkLabel = Nothing
      Me.CalendarLink5.Location = New System.Drawing.Point(292, 159)
      Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.CalendarLink5.Name = "CalendarLink5"
      Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
      Me.CalendarLink5.TabIndex = 117
      Me.CalendarLink5.TabStop = False
      '
      'ExtDate5KryptonTextBox
      '
      Me.ExtDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDate5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDate5KryptonTextBox.Location = New System.Drawing.Point(192, 159)
      Me.ExtDate5KryptonTextBox.Name = "ExtDate5KryptonTextBox"
      Me.ExtDate5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.ExtDate5KryptonTextBox.TabIndex = 9
      Me.ExtDate5KryptonTextBox.Tag = ""
      '
      'CalendarLink4
      '
      Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
      Me.CalendarLink4.DateTextBox = Me.ExtDate4KryptonTextBox
      Me.CalendarLink4.LinkLabel = Nothing
      Me.CalendarLink4.Location = New System.Drawing.Point(292, 131)
      Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.CalendarLink4.Name = "CalendarLink4"
      Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
      Me.CalendarLink4.TabIndex = 117
      Me.CalendarLink4.TabStop = False
      '
      'ExtDate4KryptonTextBox
      '
      Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(192, 131)
      Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
      Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.ExtDate4KryptonTextBox.TabIndex = 7
      Me.ExtDate4KryptonTextBox.Tag = ""
      '
      'CalendarLink3
      '
      Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
      Me.CalendarLink3.DateTextBox = Me.ExtDate3KryptonTextBox
      Me.CalendarLink3.LinkLabel = Nothing
      Me.CalendarLink3.Location = New System.Drawing.Point(292, 103)
      Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.CalendarLink3.Name = "CalendarLink3"
      Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
      Me.CalendarLink3.TabIndex = 117
      Me.CalendarLink3.TabStop = False
      '
      'ExtDate3KryptonTextBox
      '
      Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(192, 103)
      Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
      Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.ExtDate3KryptonTextBox.TabIndex = 5
      Me.ExtDate3KryptonTextBox.Tag = ""
      '
      'CalendarLink2
      '
      Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
      Me.CalendarLink2.DateTextBox = Me.ExtDate2KryptonTextBox
      Me.CalendarLink2.LinkLabel = Nothing
      Me.CalendarLink2.Location = New System.Drawing.Point(292, 75)
      Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.CalendarLink2.Name = "CalendarLink2"
      Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
      Me.CalendarLink2.TabIndex = 117
      Me.CalendarLink2.TabStop = False
      '
      'ExtDate2KryptonTextBox
      '
      Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(192, 75)
      Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
      Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.ExtDate2KryptonTextBox.TabIndex = 3
      Me.ExtDate2KryptonTextBox.Tag = ""
      '
      'CalendarLink1
      '
      Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
      Me.CalendarLink1.DateTextBox = Me.ExtDate1KryptonTextBox
      Me.CalendarLink1.LinkLabel = Nothing
      Me.CalendarLink1.Location = New System.Drawing.Point(292, 47)
      Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.CalendarLink1.Name = "CalendarLink1"
      Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
      Me.CalendarLink1.TabIndex = 117
      Me.CalendarLink1.TabStop = False
      '
      'ExtDate1KryptonTextBox
      '
      Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(192, 47)
      Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
      Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
      Me.ExtDate1KryptonTextBox.TabIndex = 1
      Me.ExtDate1KryptonTextBox.Tag = ""
      '
      'ExtDesc5KryptonTextBox
      '
      Me.ExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDesc5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDesc5KryptonTextBox.Location = New System.Drawing.Point(192, 335)
      Me.ExtDesc5KryptonTextBox.Name = "ExtDesc5KryptonTextBox"
      Me.ExtDesc5KryptonTextBox.Size = New System.Drawing.Size(601, 22)
      Me.ExtDesc5KryptonTextBox.TabIndex = 19
      '
      'ExtDesc4KryptonTextBox
      '
      Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(192, 307)
      Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
      Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(601, 22)
      Me.ExtDesc4KryptonTextBox.TabIndex = 17
      '
      'ExtDesc3KryptonTextBox
      '
      Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(192, 279)
      Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
      Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(601, 22)
      Me.ExtDesc3KryptonTextBox.TabIndex = 15
      '
      'ExtDesc2KryptonTextBox
      '
      Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(192, 251)
      Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
      Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(601, 22)
      Me.ExtDesc2KryptonTextBox.TabIndex = 13
      '
      'ExtDesc1KryptonTextBox
      '
      Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPRBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(192, 223)
      Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
      Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(601, 22)
      Me.ExtDesc1KryptonTextBox.TabIndex = 11
      '
      'EPRUI
      '
      Me.Size = New System.Drawing.Size(1007, 728)
      Me.WP.ResumeLayout(False)
      Me.Part.ResumeLayout(False)
      CType(Me.EPRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
      Me.key.ResumeLayout(False)
      Me.KryptonNavigator1.ResumeLayout(False)
      Me.navEPR.ResumeLayout(False)
      Me.navExtInfo.ResumeLayout(False)
      Me.ResumeLayout(False)

  End Sub
End Class
End Namespace
