Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HRBDUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.IgnorePayrollConditionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter9Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter10Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter11Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter12Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter13Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter14Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter15Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter16Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter17Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter18Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter19Label = New Gizmox.WebGUI.Forms.Label()
        Me.Parameter20Label = New Gizmox.WebGUI.Forms.Label()
        Me.TsLevel1Label = New Gizmox.WebGUI.Forms.Label()
        Me.TsLevel2Label = New Gizmox.WebGUI.Forms.Label()
        Me.TsLevel3Label = New Gizmox.WebGUI.Forms.Label()
        Me.TsStartDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HRAdminLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HRBDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.IgnorePayrollConditionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter11KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter12KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter13KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter14KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter15KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter16KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter17KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter18KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter19KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Parameter20KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TsLevel1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TsLevel2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TsLevel3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TsStartDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HRAdminKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OPLink = New velvatix.UI.QueryLink()
        Me.chkAbbrOnly = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AbbrOnlyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameCombinationLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.FromPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FromDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FromPeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ToPeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FromDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ToDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EventTypesRequiredRefChecking = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkAllowDuplicationOfTimeSheetNo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAllowDuplicationOfEPR = New Gizmox.WebGUI.Forms.CheckBox()
        Me.labEventTypesRequiredRefChecking = New Gizmox.WebGUI.Forms.Label()
        Me.labAllowDuplicationOfTimeSheetNo = New Gizmox.WebGUI.Forms.Label()
        Me.labAllowDuplicationOfEPR = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.HRBDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.AutoSize = True
        Me.WP.Controls.Add(Me.labAllowDuplicationOfEPR)
        Me.WP.Controls.Add(Me.labAllowDuplicationOfTimeSheetNo)
        Me.WP.Controls.Add(Me.labEventTypesRequiredRefChecking)
        Me.WP.Controls.Add(Me.chkAllowDuplicationOfEPR)
        Me.WP.Controls.Add(Me.chkAllowDuplicationOfTimeSheetNo)
        Me.WP.Controls.Add(Me.EventTypesRequiredRefChecking)
        Me.WP.Controls.Add(Me.ToDateLabel)
        Me.WP.Controls.Add(Me.FromDateLabel)
        Me.WP.Controls.Add(Me.ToPeriodLabel)
        Me.WP.Controls.Add(Me.FromPeriodLabel)
        Me.WP.Controls.Add(Me.ToDateTextBox)
        Me.WP.Controls.Add(Me.FromDateTextBox)
        Me.WP.Controls.Add(Me.ToPeriodTextBox)
        Me.WP.Controls.Add(Me.FromPeriodTextBox)
        Me.WP.Controls.Add(Me.NameCombinationLabel1)
        Me.WP.Controls.Add(Me.TextBox1)
        Me.WP.Controls.Add(Me.AbbrOnlyLabel)
        Me.WP.Controls.Add(Me.chkAbbrOnly)
        Me.WP.Controls.Add(Me.OPLink)
        Me.WP.Controls.Add(Me.HRAdminKryptonTextBox)
        Me.WP.Controls.Add(Me.TsStartDateLabel)
        Me.WP.Controls.Add(Me.TsStartDateKryptonTextBox)
        Me.WP.Controls.Add(Me.TsLevel3Label)
        Me.WP.Controls.Add(Me.TsLevel3KryptonTextBox)
        Me.WP.Controls.Add(Me.TsLevel2Label)
        Me.WP.Controls.Add(Me.TsLevel2KryptonTextBox)
        Me.WP.Controls.Add(Me.TsLevel1Label)
        Me.WP.Controls.Add(Me.TsLevel1KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter20Label)
        Me.WP.Controls.Add(Me.Parameter20KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter19Label)
        Me.WP.Controls.Add(Me.Parameter19KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter18Label)
        Me.WP.Controls.Add(Me.Parameter18KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter17Label)
        Me.WP.Controls.Add(Me.Parameter17KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter16Label)
        Me.WP.Controls.Add(Me.Parameter16KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter15Label)
        Me.WP.Controls.Add(Me.Parameter15KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter14Label)
        Me.WP.Controls.Add(Me.Parameter14KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter13Label)
        Me.WP.Controls.Add(Me.Parameter13KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter12Label)
        Me.WP.Controls.Add(Me.Parameter12KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter11Label)
        Me.WP.Controls.Add(Me.Parameter11KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter10Label)
        Me.WP.Controls.Add(Me.Parameter10KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter9Label)
        Me.WP.Controls.Add(Me.Parameter9KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter8Label)
        Me.WP.Controls.Add(Me.Parameter8KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter7Label)
        Me.WP.Controls.Add(Me.Parameter7KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter6Label)
        Me.WP.Controls.Add(Me.Parameter6KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter5Label)
        Me.WP.Controls.Add(Me.Parameter5KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter4Label)
        Me.WP.Controls.Add(Me.Parameter4KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter3Label)
        Me.WP.Controls.Add(Me.Parameter3KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter2Label)
        Me.WP.Controls.Add(Me.Parameter2KryptonTextBox)
        Me.WP.Controls.Add(Me.Parameter1Label)
        Me.WP.Controls.Add(Me.Parameter1KryptonTextBox)
        Me.WP.Controls.Add(Me.HRAdminLabel)
        Me.WP.Controls.Add(Me.IgnorePayrollConditionLabel)
        Me.WP.Controls.Add(Me.IgnorePayrollConditionKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(857, 660)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(859, 737)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'IgnorePayrollConditionLabel
        '
        Me.IgnorePayrollConditionLabel.AutoSize = True
        Me.IgnorePayrollConditionLabel.Location = New System.Drawing.Point(25, 206)
        Me.IgnorePayrollConditionLabel.Name = "IgnorePayrollConditionLabel"
        Me.IgnorePayrollConditionLabel.Size = New System.Drawing.Size(134, 19)
        Me.IgnorePayrollConditionLabel.TabIndex = 0
        Me.IgnorePayrollConditionLabel.Text = "Ignore Payroll Condition:"
        '
        'Parameter1Label
        '
        Me.Parameter1Label.AutoSize = True
        Me.Parameter1Label.Location = New System.Drawing.Point(26, 363)
        Me.Parameter1Label.Name = "Parameter1Label"
        Me.Parameter1Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter1Label.TabIndex = 4
        Me.Parameter1Label.Text = "Parameter1:"
        '
        'Parameter2Label
        '
        Me.Parameter2Label.AutoSize = True
        Me.Parameter2Label.Location = New System.Drawing.Point(26, 391)
        Me.Parameter2Label.Name = "Parameter2Label"
        Me.Parameter2Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter2Label.TabIndex = 6
        Me.Parameter2Label.Text = "Parameter2:"
        '
        'Parameter3Label
        '
        Me.Parameter3Label.AutoSize = True
        Me.Parameter3Label.Location = New System.Drawing.Point(26, 419)
        Me.Parameter3Label.Name = "Parameter3Label"
        Me.Parameter3Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter3Label.TabIndex = 8
        Me.Parameter3Label.Text = "Parameter3:"
        '
        'Parameter4Label
        '
        Me.Parameter4Label.AutoSize = True
        Me.Parameter4Label.Location = New System.Drawing.Point(26, 447)
        Me.Parameter4Label.Name = "Parameter4Label"
        Me.Parameter4Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter4Label.TabIndex = 10
        Me.Parameter4Label.Text = "Parameter4:"
        '
        'Parameter5Label
        '
        Me.Parameter5Label.AutoSize = True
        Me.Parameter5Label.Location = New System.Drawing.Point(26, 475)
        Me.Parameter5Label.Name = "Parameter5Label"
        Me.Parameter5Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter5Label.TabIndex = 12
        Me.Parameter5Label.Text = "Parameter5:"
        '
        'Parameter6Label
        '
        Me.Parameter6Label.AutoSize = True
        Me.Parameter6Label.Location = New System.Drawing.Point(26, 503)
        Me.Parameter6Label.Name = "Parameter6Label"
        Me.Parameter6Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter6Label.TabIndex = 14
        Me.Parameter6Label.Text = "Parameter6:"
        '
        'Parameter7Label
        '
        Me.Parameter7Label.AutoSize = True
        Me.Parameter7Label.Location = New System.Drawing.Point(26, 531)
        Me.Parameter7Label.Name = "Parameter7Label"
        Me.Parameter7Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter7Label.TabIndex = 16
        Me.Parameter7Label.Text = "Parameter7:"
        '
        'Parameter8Label
        '
        Me.Parameter8Label.AutoSize = True
        Me.Parameter8Label.Location = New System.Drawing.Point(26, 559)
        Me.Parameter8Label.Name = "Parameter8Label"
        Me.Parameter8Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter8Label.TabIndex = 18
        Me.Parameter8Label.Text = "Parameter8:"
        '
        'Parameter9Label
        '
        Me.Parameter9Label.AutoSize = True
        Me.Parameter9Label.Location = New System.Drawing.Point(26, 587)
        Me.Parameter9Label.Name = "Parameter9Label"
        Me.Parameter9Label.Size = New System.Drawing.Size(80, 19)
        Me.Parameter9Label.TabIndex = 20
        Me.Parameter9Label.Text = "Parameter9:"
        '
        'Parameter10Label
        '
        Me.Parameter10Label.AutoSize = True
        Me.Parameter10Label.Location = New System.Drawing.Point(26, 615)
        Me.Parameter10Label.Name = "Parameter10Label"
        Me.Parameter10Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter10Label.TabIndex = 22
        Me.Parameter10Label.Text = "Parameter10:"
        '
        'Parameter11Label
        '
        Me.Parameter11Label.AutoSize = True
        Me.Parameter11Label.Location = New System.Drawing.Point(445, 363)
        Me.Parameter11Label.Name = "Parameter11Label"
        Me.Parameter11Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter11Label.TabIndex = 24
        Me.Parameter11Label.Text = "Parameter11:"
        '
        'Parameter12Label
        '
        Me.Parameter12Label.AutoSize = True
        Me.Parameter12Label.Location = New System.Drawing.Point(445, 391)
        Me.Parameter12Label.Name = "Parameter12Label"
        Me.Parameter12Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter12Label.TabIndex = 26
        Me.Parameter12Label.Text = "Parameter12:"
        '
        'Parameter13Label
        '
        Me.Parameter13Label.AutoSize = True
        Me.Parameter13Label.Location = New System.Drawing.Point(445, 419)
        Me.Parameter13Label.Name = "Parameter13Label"
        Me.Parameter13Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter13Label.TabIndex = 28
        Me.Parameter13Label.Text = "Parameter13:"
        '
        'Parameter14Label
        '
        Me.Parameter14Label.AutoSize = True
        Me.Parameter14Label.Location = New System.Drawing.Point(445, 447)
        Me.Parameter14Label.Name = "Parameter14Label"
        Me.Parameter14Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter14Label.TabIndex = 30
        Me.Parameter14Label.Text = "Parameter14:"
        '
        'Parameter15Label
        '
        Me.Parameter15Label.AutoSize = True
        Me.Parameter15Label.Location = New System.Drawing.Point(445, 475)
        Me.Parameter15Label.Name = "Parameter15Label"
        Me.Parameter15Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter15Label.TabIndex = 32
        Me.Parameter15Label.Text = "Parameter15:"
        '
        'Parameter16Label
        '
        Me.Parameter16Label.AutoSize = True
        Me.Parameter16Label.Location = New System.Drawing.Point(445, 503)
        Me.Parameter16Label.Name = "Parameter16Label"
        Me.Parameter16Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter16Label.TabIndex = 34
        Me.Parameter16Label.Text = "Parameter16:"
        '
        'Parameter17Label
        '
        Me.Parameter17Label.AutoSize = True
        Me.Parameter17Label.Location = New System.Drawing.Point(445, 531)
        Me.Parameter17Label.Name = "Parameter17Label"
        Me.Parameter17Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter17Label.TabIndex = 36
        Me.Parameter17Label.Text = "Parameter17:"
        '
        'Parameter18Label
        '
        Me.Parameter18Label.AutoSize = True
        Me.Parameter18Label.Location = New System.Drawing.Point(445, 559)
        Me.Parameter18Label.Name = "Parameter18Label"
        Me.Parameter18Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter18Label.TabIndex = 38
        Me.Parameter18Label.Text = "Parameter18:"
        '
        'Parameter19Label
        '
        Me.Parameter19Label.AutoSize = True
        Me.Parameter19Label.Location = New System.Drawing.Point(445, 587)
        Me.Parameter19Label.Name = "Parameter19Label"
        Me.Parameter19Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter19Label.TabIndex = 40
        Me.Parameter19Label.Text = "Parameter19:"
        '
        'Parameter20Label
        '
        Me.Parameter20Label.AutoSize = True
        Me.Parameter20Label.Location = New System.Drawing.Point(445, 615)
        Me.Parameter20Label.Name = "Parameter20Label"
        Me.Parameter20Label.Size = New System.Drawing.Size(86, 19)
        Me.Parameter20Label.TabIndex = 42
        Me.Parameter20Label.Text = "Parameter20:"
        '
        'TsLevel1Label
        '
        Me.TsLevel1Label.AutoSize = True
        Me.TsLevel1Label.Location = New System.Drawing.Point(25, 80)
        Me.TsLevel1Label.Name = "TsLevel1Label"
        Me.TsLevel1Label.Size = New System.Drawing.Size(87, 19)
        Me.TsLevel1Label.TabIndex = 42
        Me.TsLevel1Label.Text = "Ts Level1:"
        '
        'TsLevel2Label
        '
        Me.TsLevel2Label.AutoSize = True
        Me.TsLevel2Label.Location = New System.Drawing.Point(25, 108)
        Me.TsLevel2Label.Name = "TsLevel2Label"
        Me.TsLevel2Label.Size = New System.Drawing.Size(87, 19)
        Me.TsLevel2Label.TabIndex = 44
        Me.TsLevel2Label.Text = "Ts Level2:"
        '
        'TsLevel3Label
        '
        Me.TsLevel3Label.AutoSize = True
        Me.TsLevel3Label.Location = New System.Drawing.Point(25, 136)
        Me.TsLevel3Label.Name = "TsLevel3Label"
        Me.TsLevel3Label.Size = New System.Drawing.Size(87, 19)
        Me.TsLevel3Label.TabIndex = 46
        Me.TsLevel3Label.Text = "Ts Level3:"
        '
        'TsStartDateLabel
        '
        Me.TsStartDateLabel.AutoSize = True
        Me.TsStartDateLabel.Location = New System.Drawing.Point(394, 80)
        Me.TsStartDateLabel.Name = "TsStartDateLabel"
        Me.TsStartDateLabel.Size = New System.Drawing.Size(111, 19)
        Me.TsStartDateLabel.TabIndex = 48
        Me.TsStartDateLabel.Text = "Ts Start Date:"
        '
        'HRAdminLabel
        '
        Me.HRAdminLabel.AutoSize = True
        Me.HRAdminLabel.Location = New System.Drawing.Point(25, 176)
        Me.HRAdminLabel.Name = "HRAdminLabel"
        Me.HRAdminLabel.Size = New System.Drawing.Size(61, 19)
        Me.HRAdminLabel.TabIndex = 0
        Me.HRAdminLabel.Text = "HR Admin"
        '
        'HRBDBindingSource
        '
        Me.HRBDBindingSource.DataSource = GetType(velvatix.BO.HR.HRBD)
        '
        'IgnorePayrollConditionKryptonTextBox
        '
        Me.IgnorePayrollConditionKryptonTextBox.AllowDrag = False
        Me.IgnorePayrollConditionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "IgnorePayrollCondition", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IgnorePayrollConditionKryptonTextBox.Location = New System.Drawing.Point(240, 206)
        Me.IgnorePayrollConditionKryptonTextBox.Multiline = True
        Me.IgnorePayrollConditionKryptonTextBox.Name = "IgnorePayrollConditionKryptonTextBox"
        Me.IgnorePayrollConditionKryptonTextBox.Size = New System.Drawing.Size(597, 56)
        Me.IgnorePayrollConditionKryptonTextBox.TabIndex = 11
        '
        'Parameter1KryptonTextBox
        '
        Me.Parameter1KryptonTextBox.AllowDrag = False
        Me.Parameter1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter1KryptonTextBox.Location = New System.Drawing.Point(159, 363)
        Me.Parameter1KryptonTextBox.Name = "Parameter1KryptonTextBox"
        Me.Parameter1KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter1KryptonTextBox.TabIndex = 20
        '
        'Parameter2KryptonTextBox
        '
        Me.Parameter2KryptonTextBox.AllowDrag = False
        Me.Parameter2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter2KryptonTextBox.Location = New System.Drawing.Point(159, 391)
        Me.Parameter2KryptonTextBox.Name = "Parameter2KryptonTextBox"
        Me.Parameter2KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter2KryptonTextBox.TabIndex = 21
        '
        'Parameter3KryptonTextBox
        '
        Me.Parameter3KryptonTextBox.AllowDrag = False
        Me.Parameter3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter3KryptonTextBox.Location = New System.Drawing.Point(159, 419)
        Me.Parameter3KryptonTextBox.Name = "Parameter3KryptonTextBox"
        Me.Parameter3KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter3KryptonTextBox.TabIndex = 22
        '
        'Parameter4KryptonTextBox
        '
        Me.Parameter4KryptonTextBox.AllowDrag = False
        Me.Parameter4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter4KryptonTextBox.Location = New System.Drawing.Point(159, 447)
        Me.Parameter4KryptonTextBox.Name = "Parameter4KryptonTextBox"
        Me.Parameter4KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter4KryptonTextBox.TabIndex = 23
        '
        'Parameter5KryptonTextBox
        '
        Me.Parameter5KryptonTextBox.AllowDrag = False
        Me.Parameter5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter5KryptonTextBox.Location = New System.Drawing.Point(159, 475)
        Me.Parameter5KryptonTextBox.Name = "Parameter5KryptonTextBox"
        Me.Parameter5KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter5KryptonTextBox.TabIndex = 24
        '
        'Parameter6KryptonTextBox
        '
        Me.Parameter6KryptonTextBox.AllowDrag = False
        Me.Parameter6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter6KryptonTextBox.Location = New System.Drawing.Point(159, 503)
        Me.Parameter6KryptonTextBox.Name = "Parameter6KryptonTextBox"
        Me.Parameter6KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter6KryptonTextBox.TabIndex = 25
        '
        'Parameter7KryptonTextBox
        '
        Me.Parameter7KryptonTextBox.AllowDrag = False
        Me.Parameter7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter7KryptonTextBox.Location = New System.Drawing.Point(159, 531)
        Me.Parameter7KryptonTextBox.Name = "Parameter7KryptonTextBox"
        Me.Parameter7KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter7KryptonTextBox.TabIndex = 26
        '
        'Parameter8KryptonTextBox
        '
        Me.Parameter8KryptonTextBox.AllowDrag = False
        Me.Parameter8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter8KryptonTextBox.Location = New System.Drawing.Point(159, 559)
        Me.Parameter8KryptonTextBox.Name = "Parameter8KryptonTextBox"
        Me.Parameter8KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter8KryptonTextBox.TabIndex = 27
        '
        'Parameter9KryptonTextBox
        '
        Me.Parameter9KryptonTextBox.AllowDrag = False
        Me.Parameter9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter9KryptonTextBox.Location = New System.Drawing.Point(159, 587)
        Me.Parameter9KryptonTextBox.Name = "Parameter9KryptonTextBox"
        Me.Parameter9KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter9KryptonTextBox.TabIndex = 28
        '
        'Parameter10KryptonTextBox
        '
        Me.Parameter10KryptonTextBox.AllowDrag = False
        Me.Parameter10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter10KryptonTextBox.Location = New System.Drawing.Point(159, 615)
        Me.Parameter10KryptonTextBox.Name = "Parameter10KryptonTextBox"
        Me.Parameter10KryptonTextBox.Size = New System.Drawing.Size(254, 22)
        Me.Parameter10KryptonTextBox.TabIndex = 29
        '
        'Parameter11KryptonTextBox
        '
        Me.Parameter11KryptonTextBox.AllowDrag = False
        Me.Parameter11KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter11", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter11KryptonTextBox.Location = New System.Drawing.Point(556, 363)
        Me.Parameter11KryptonTextBox.Name = "Parameter11KryptonTextBox"
        Me.Parameter11KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter11KryptonTextBox.TabIndex = 30
        '
        'Parameter12KryptonTextBox
        '
        Me.Parameter12KryptonTextBox.AllowDrag = False
        Me.Parameter12KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter12", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter12KryptonTextBox.Location = New System.Drawing.Point(556, 391)
        Me.Parameter12KryptonTextBox.Name = "Parameter12KryptonTextBox"
        Me.Parameter12KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter12KryptonTextBox.TabIndex = 31
        '
        'Parameter13KryptonTextBox
        '
        Me.Parameter13KryptonTextBox.AllowDrag = False
        Me.Parameter13KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter13", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter13KryptonTextBox.Location = New System.Drawing.Point(556, 419)
        Me.Parameter13KryptonTextBox.Name = "Parameter13KryptonTextBox"
        Me.Parameter13KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter13KryptonTextBox.TabIndex = 32
        '
        'Parameter14KryptonTextBox
        '
        Me.Parameter14KryptonTextBox.AllowDrag = False
        Me.Parameter14KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter14", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter14KryptonTextBox.Location = New System.Drawing.Point(556, 447)
        Me.Parameter14KryptonTextBox.Name = "Parameter14KryptonTextBox"
        Me.Parameter14KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter14KryptonTextBox.TabIndex = 33
        '
        'Parameter15KryptonTextBox
        '
        Me.Parameter15KryptonTextBox.AllowDrag = False
        Me.Parameter15KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter15", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter15KryptonTextBox.Location = New System.Drawing.Point(556, 475)
        Me.Parameter15KryptonTextBox.Name = "Parameter15KryptonTextBox"
        Me.Parameter15KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter15KryptonTextBox.TabIndex = 34
        '
        'Parameter16KryptonTextBox
        '
        Me.Parameter16KryptonTextBox.AllowDrag = False
        Me.Parameter16KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter16", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter16KryptonTextBox.Location = New System.Drawing.Point(556, 503)
        Me.Parameter16KryptonTextBox.Name = "Parameter16KryptonTextBox"
        Me.Parameter16KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter16KryptonTextBox.TabIndex = 35
        '
        'Parameter17KryptonTextBox
        '
        Me.Parameter17KryptonTextBox.AllowDrag = False
        Me.Parameter17KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter17", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter17KryptonTextBox.Location = New System.Drawing.Point(556, 531)
        Me.Parameter17KryptonTextBox.Name = "Parameter17KryptonTextBox"
        Me.Parameter17KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter17KryptonTextBox.TabIndex = 36
        '
        'Parameter18KryptonTextBox
        '
        Me.Parameter18KryptonTextBox.AllowDrag = False
        Me.Parameter18KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter18", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter18KryptonTextBox.Location = New System.Drawing.Point(556, 559)
        Me.Parameter18KryptonTextBox.Name = "Parameter18KryptonTextBox"
        Me.Parameter18KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter18KryptonTextBox.TabIndex = 37
        '
        'Parameter19KryptonTextBox
        '
        Me.Parameter19KryptonTextBox.AllowDrag = False
        Me.Parameter19KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter19", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter19KryptonTextBox.Location = New System.Drawing.Point(556, 587)
        Me.Parameter19KryptonTextBox.Name = "Parameter19KryptonTextBox"
        Me.Parameter19KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter19KryptonTextBox.TabIndex = 38
        '
        'Parameter20KryptonTextBox
        '
        Me.Parameter20KryptonTextBox.AllowDrag = False
        Me.Parameter20KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "Parameter20", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Parameter20KryptonTextBox.Location = New System.Drawing.Point(556, 615)
        Me.Parameter20KryptonTextBox.Name = "Parameter20KryptonTextBox"
        Me.Parameter20KryptonTextBox.Size = New System.Drawing.Size(281, 22)
        Me.Parameter20KryptonTextBox.TabIndex = 39
        '
        'TsLevel1KryptonTextBox
        '
        Me.TsLevel1KryptonTextBox.AllowDrag = False
        Me.TsLevel1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "TsLevel1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TsLevel1KryptonTextBox.Location = New System.Drawing.Point(240, 80)
        Me.TsLevel1KryptonTextBox.MaxLength = 1
        Me.TsLevel1KryptonTextBox.Name = "TsLevel1KryptonTextBox"
        Me.TsLevel1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TsLevel1KryptonTextBox.TabIndex = 4
        '
        'TsLevel2KryptonTextBox
        '
        Me.TsLevel2KryptonTextBox.AllowDrag = False
        Me.TsLevel2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "TsLevel2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TsLevel2KryptonTextBox.Location = New System.Drawing.Point(240, 108)
        Me.TsLevel2KryptonTextBox.MaxLength = 1
        Me.TsLevel2KryptonTextBox.Name = "TsLevel2KryptonTextBox"
        Me.TsLevel2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TsLevel2KryptonTextBox.TabIndex = 5
        '
        'TsLevel3KryptonTextBox
        '
        Me.TsLevel3KryptonTextBox.AllowDrag = False
        Me.TsLevel3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "TsLevel3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TsLevel3KryptonTextBox.Location = New System.Drawing.Point(240, 136)
        Me.TsLevel3KryptonTextBox.MaxLength = 1
        Me.TsLevel3KryptonTextBox.Name = "TsLevel3KryptonTextBox"
        Me.TsLevel3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TsLevel3KryptonTextBox.TabIndex = 6
        '
        'TsStartDateKryptonTextBox
        '
        Me.TsStartDateKryptonTextBox.AllowDrag = False
        Me.TsStartDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "TsStartDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TsStartDateKryptonTextBox.Location = New System.Drawing.Point(555, 80)
        Me.TsStartDateKryptonTextBox.MaxLength = 2
        Me.TsStartDateKryptonTextBox.Name = "TsStartDateKryptonTextBox"
        Me.TsStartDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TsStartDateKryptonTextBox.TabIndex = 7
        '
        'HRAdminKryptonTextBox
        '
        Me.HRAdminKryptonTextBox.AllowDrag = False
        Me.HRAdminKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "HRAdmin", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HRAdminKryptonTextBox.Location = New System.Drawing.Point(240, 173)
        Me.HRAdminKryptonTextBox.Name = "HRAdminKryptonTextBox"
        Me.HRAdminKryptonTextBox.Size = New System.Drawing.Size(550, 22)
        Me.HRAdminKryptonTextBox.TabIndex = 10
        '
        'OPLink
        '
        Me.OPLink.AutoSize = True
        Me.OPLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.OPLink.BackColor = System.Drawing.Color.Transparent
        Me.OPLink.DescriptionLabel = Nothing
        Me.OPLink.DescriptionTextBox = Nothing
        Me.OPLink.LinkLabel = Nothing
        Me.OPLink.LinkSourceCode = "OG"
        Me.OPLink.LinkTextBox = Me.HRAdminKryptonTextBox
        Me.OPLink.Location = New System.Drawing.Point(793, 173)
        Me.OPLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.OPLink.Name = "OPLink"
        Me.OPLink.Prompt = "Select Operator Group"
        Me.OPLink.Size = New System.Drawing.Size(22, 22)
        Me.OPLink.TabIndex = 52
        Me.OPLink.TabStop = False
        '
        'chkAbbrOnly
        '
        Me.chkAbbrOnly.AutoSize = True
        Me.chkAbbrOnly.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkAbbrOnly.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.HRBDBindingSource, "AbbrOnly", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.chkAbbrOnly.Location = New System.Drawing.Point(555, 113)
        Me.chkAbbrOnly.Name = "chkAbbrOnly"
        Me.chkAbbrOnly.Size = New System.Drawing.Size(32, 17)
        Me.chkAbbrOnly.TabIndex = 8
        Me.chkAbbrOnly.Text = "_"
        Me.chkAbbrOnly.UseVisualStyleBackColor = True
        '
        'AbbrOnlyLabel
        '
        Me.AbbrOnlyLabel.AutoSize = True
        Me.AbbrOnlyLabel.Location = New System.Drawing.Point(394, 111)
        Me.AbbrOnlyLabel.Name = "AbbrOnlyLabel"
        Me.AbbrOnlyLabel.Size = New System.Drawing.Size(111, 19)
        Me.AbbrOnlyLabel.TabIndex = 48
        Me.AbbrOnlyLabel.Text = "ABBR Only"
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrag = False
        Me.TextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "NameCombination", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TextBox1.Location = New System.Drawing.Point(555, 136)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 22)
        Me.TextBox1.TabIndex = 9
        '
        'NameCombinationLabel1
        '
        Me.NameCombinationLabel1.AutoSize = True
        Me.NameCombinationLabel1.Location = New System.Drawing.Point(394, 139)
        Me.NameCombinationLabel1.Name = "NameCombinationLabel1"
        Me.NameCombinationLabel1.Size = New System.Drawing.Size(111, 19)
        Me.NameCombinationLabel1.TabIndex = 48
        Me.NameCombinationLabel1.Text = "Name combination"
        '
        'FromPeriodTextBox
        '
        Me.FromPeriodTextBox.AllowDrag = False
        Me.FromPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "FromPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromPeriodTextBox.Location = New System.Drawing.Point(240, 17)
        Me.FromPeriodTextBox.MaxLength = 10
        Me.FromPeriodTextBox.Name = "FromPeriodTextBox"
        Me.FromPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromPeriodTextBox.TabIndex = 0
        '
        'ToPeriodTextBox
        '
        Me.ToPeriodTextBox.AllowDrag = False
        Me.ToPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "ToPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToPeriodTextBox.Location = New System.Drawing.Point(240, 45)
        Me.ToPeriodTextBox.MaxLength = 10
        Me.ToPeriodTextBox.Name = "ToPeriodTextBox"
        Me.ToPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToPeriodTextBox.TabIndex = 1
        '
        'FromDateTextBox
        '
        Me.FromDateTextBox.AllowDrag = False
        Me.FromDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "FromDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromDateTextBox.Location = New System.Drawing.Point(555, 17)
        Me.FromDateTextBox.MaxLength = 10
        Me.FromDateTextBox.Name = "FromDateTextBox"
        Me.FromDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromDateTextBox.TabIndex = 2
        '
        'ToDateTextBox
        '
        Me.ToDateTextBox.AllowDrag = False
        Me.ToDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "ToDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToDateTextBox.Location = New System.Drawing.Point(555, 45)
        Me.ToDateTextBox.MaxLength = 10
        Me.ToDateTextBox.Name = "ToDateTextBox"
        Me.ToDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToDateTextBox.TabIndex = 3
        '
        'FromPeriodLabel
        '
        Me.FromPeriodLabel.AutoSize = True
        Me.FromPeriodLabel.Location = New System.Drawing.Point(25, 20)
        Me.FromPeriodLabel.Name = "FromPeriodLabel"
        Me.FromPeriodLabel.Size = New System.Drawing.Size(87, 19)
        Me.FromPeriodLabel.TabIndex = 42
        Me.FromPeriodLabel.Text = "From Period:"
        '
        'ToPeriodLabel
        '
        Me.ToPeriodLabel.AutoSize = True
        Me.ToPeriodLabel.Location = New System.Drawing.Point(25, 48)
        Me.ToPeriodLabel.Name = "ToPeriodLabel"
        Me.ToPeriodLabel.Size = New System.Drawing.Size(87, 19)
        Me.ToPeriodLabel.TabIndex = 42
        Me.ToPeriodLabel.Text = "To Period:"
        '
        'FromDateLabel
        '
        Me.FromDateLabel.AutoSize = True
        Me.FromDateLabel.Location = New System.Drawing.Point(394, 20)
        Me.FromDateLabel.Name = "FromDateLabel"
        Me.FromDateLabel.Size = New System.Drawing.Size(87, 19)
        Me.FromDateLabel.TabIndex = 42
        Me.FromDateLabel.Text = "From Date:"
        '
        'ToDateLabel
        '
        Me.ToDateLabel.AutoSize = True
        Me.ToDateLabel.Location = New System.Drawing.Point(394, 48)
        Me.ToDateLabel.Name = "ToDateLabel"
        Me.ToDateLabel.Size = New System.Drawing.Size(87, 19)
        Me.ToDateLabel.TabIndex = 42
        Me.ToDateLabel.Text = "To Date:"
        '
        'EventTypesRequiredRefChecking
        '
        Me.EventTypesRequiredRefChecking.AllowDrag = False
        Me.EventTypesRequiredRefChecking.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRBDBindingSource, "EventTypesRequiredRefChecking", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventTypesRequiredRefChecking.Location = New System.Drawing.Point(308, 268)
        Me.EventTypesRequiredRefChecking.Name = "EventTypesRequiredRefChecking"
        Me.EventTypesRequiredRefChecking.Size = New System.Drawing.Size(482, 22)
        Me.EventTypesRequiredRefChecking.TabIndex = 12
        '
        'chkAllowDuplicationOfTimeSheetNo
        '
        Me.chkAllowDuplicationOfTimeSheetNo.AutoSize = True
        Me.chkAllowDuplicationOfTimeSheetNo.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkAllowDuplicationOfTimeSheetNo.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.HRBDBindingSource, "AllowDuplicationOfTimeSheetNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.chkAllowDuplicationOfTimeSheetNo.Location = New System.Drawing.Point(308, 304)
        Me.chkAllowDuplicationOfTimeSheetNo.Name = "chkAllowDuplicationOfTimeSheetNo"
        Me.chkAllowDuplicationOfTimeSheetNo.Size = New System.Drawing.Size(32, 17)
        Me.chkAllowDuplicationOfTimeSheetNo.TabIndex = 13
        Me.chkAllowDuplicationOfTimeSheetNo.Text = "_"
        '
        'chkAllowDuplicationOfEPR
        '
        Me.chkAllowDuplicationOfEPR.AutoSize = True
        Me.chkAllowDuplicationOfEPR.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkAllowDuplicationOfEPR.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.HRBDBindingSource, "AllowDuplicationOfEPR", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.chkAllowDuplicationOfEPR.Location = New System.Drawing.Point(308, 328)
        Me.chkAllowDuplicationOfEPR.Name = "chkAllowDuplicationOfEPR"
        Me.chkAllowDuplicationOfEPR.Size = New System.Drawing.Size(32, 17)
        Me.chkAllowDuplicationOfEPR.TabIndex = 14
        Me.chkAllowDuplicationOfEPR.Text = "_"
        '
        'labEventTypesRequiredRefChecking
        '
        Me.labEventTypesRequiredRefChecking.AutoSize = True
        Me.labEventTypesRequiredRefChecking.Location = New System.Drawing.Point(26, 271)
        Me.labEventTypesRequiredRefChecking.Name = "lbEventTypesRequiredRefChecking"
        Me.labEventTypesRequiredRefChecking.Size = New System.Drawing.Size(134, 19)
        Me.labEventTypesRequiredRefChecking.TabIndex = 0
        Me.labEventTypesRequiredRefChecking.Text = "EventTypesRequiredRefChecking"
        '
        'labAllowDuplicationOfTimeSheetNo
        '
        Me.labAllowDuplicationOfTimeSheetNo.AutoSize = True
        Me.labAllowDuplicationOfTimeSheetNo.Location = New System.Drawing.Point(26, 304)
        Me.labAllowDuplicationOfTimeSheetNo.Name = "lbAllowDuplicationOfTimeSheetNo"
        Me.labAllowDuplicationOfTimeSheetNo.Size = New System.Drawing.Size(134, 19)
        Me.labAllowDuplicationOfTimeSheetNo.TabIndex = 0
        Me.labAllowDuplicationOfTimeSheetNo.Text = "chkAllowDuplicationOfTimeSheetNo"
        '
        'labAllowDuplicationOfEPR
        '
        Me.labAllowDuplicationOfEPR.AutoSize = True
        Me.labAllowDuplicationOfEPR.Location = New System.Drawing.Point(25, 331)
        Me.labAllowDuplicationOfEPR.Name = "lbAllowDuplicationOfEPR"
        Me.labAllowDuplicationOfEPR.Size = New System.Drawing.Size(134, 19)
        Me.labAllowDuplicationOfEPR.TabIndex = 0
        Me.labAllowDuplicationOfEPR.Text = "AllowDuplicationOfEPR"
        '
        'HRBDUI
        '
        Me.Size = New System.Drawing.Size(859, 737)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.HRBDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Parameter1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HRBDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents IgnorePayrollConditionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter13KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter12KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter11KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter10KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter20KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter19KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter18KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter17KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter16KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter15KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Parameter14KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TsLevel1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TsStartDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TsLevel3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TsLevel2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HRAdminKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OPLink As velvatix.UI.QueryLink
    Friend WithEvents TsStartDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TsLevel3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TsLevel2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TsLevel1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter20Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter19Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter18Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter17Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter16Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter15Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter14Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter13Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter12Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter11Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter10Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Parameter1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HRAdminLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IgnorePayrollConditionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AbbrOnlyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkAbbrOnly As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents NameCombinationLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FromDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToPeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FromPeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EventTypesRequiredRefChecking As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkAllowDuplicationOfEPR As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAllowDuplicationOfTimeSheetNo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labAllowDuplicationOfEPR As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labAllowDuplicationOfTimeSheetNo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labEventTypesRequiredRefChecking As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
