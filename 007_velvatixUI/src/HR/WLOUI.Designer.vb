Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WLOUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.WloIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LookupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SiteLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DepartmentLabel = New Gizmox.WebGUI.Forms.Label()
        Me.GroupIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TeamIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.GlAccount1Label = New Gizmox.WebGUI.Forms.Label()
        Me.GlAccount2Label = New Gizmox.WebGUI.Forms.Label()
        Me.GlAccount3Label = New Gizmox.WebGUI.Forms.Label()
        Me.GlAccount4Label = New Gizmox.WebGUI.Forms.Label()
        Me.GlAccount5Label = New Gizmox.WebGUI.Forms.Label()
        Me.CostCenterLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CloseLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL0Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL6Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL7Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL8Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalL9Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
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
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WloIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WLOBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SiteKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DepartmentKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TeamIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GlAccount1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GlAccount2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GlAccount3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GlAccount4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GlAccount5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CostCenterKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ClosedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalL9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.lbAnalysis = New Gizmox.WebGUI.Forms.Label()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout
        Me.Part.SuspendLayout
        CType(Me.WLOBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        Me.key.SuspendLayout
        Me.SuspendLayout
        '
        'WP
        '
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.lbAnalysis)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink15)
        Me.WP.Controls.Add(Me.KryptonLabel15)
        Me.WP.Controls.Add(Me.QueryLink14)
        Me.WP.Controls.Add(Me.KryptonLabel14)
        Me.WP.Controls.Add(Me.QueryLink13)
        Me.WP.Controls.Add(Me.KryptonLabel13)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.AnalL9Label)
        Me.WP.Controls.Add(Me.AnalL9KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL8Label)
        Me.WP.Controls.Add(Me.AnalL8KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL7Label)
        Me.WP.Controls.Add(Me.AnalL7KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL6Label)
        Me.WP.Controls.Add(Me.AnalL6KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL5Label)
        Me.WP.Controls.Add(Me.AnalL5KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL4Label)
        Me.WP.Controls.Add(Me.AnalL4KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL3Label)
        Me.WP.Controls.Add(Me.AnalL3KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL2Label)
        Me.WP.Controls.Add(Me.AnalL2KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL1Label)
        Me.WP.Controls.Add(Me.AnalL1KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalL0Label)
        Me.WP.Controls.Add(Me.AnalL0KryptonTextBox)
        Me.WP.Controls.Add(Me.CloseLabel)
        Me.WP.Controls.Add(Me.ClosedKryptonTextBox)
        Me.WP.Controls.Add(Me.CostCenterLabel)
        Me.WP.Controls.Add(Me.CostCenterKryptonTextBox)
        Me.WP.Controls.Add(Me.GlAccount5Label)
        Me.WP.Controls.Add(Me.GlAccount5KryptonTextBox)
        Me.WP.Controls.Add(Me.GlAccount4Label)
        Me.WP.Controls.Add(Me.GlAccount4KryptonTextBox)
        Me.WP.Controls.Add(Me.GlAccount3Label)
        Me.WP.Controls.Add(Me.GlAccount3KryptonTextBox)
        Me.WP.Controls.Add(Me.GlAccount2Label)
        Me.WP.Controls.Add(Me.GlAccount2KryptonTextBox)
        Me.WP.Controls.Add(Me.GlAccount1Label)
        Me.WP.Controls.Add(Me.GlAccount1KryptonTextBox)
        Me.WP.Controls.Add(Me.TeamIdLabel)
        Me.WP.Controls.Add(Me.TeamIdKryptonTextBox)
        Me.WP.Controls.Add(Me.GroupIdLabel)
        Me.WP.Controls.Add(Me.GroupIdKryptonTextBox)
        Me.WP.Controls.Add(Me.DepartmentLabel)
        Me.WP.Controls.Add(Me.DepartmentKryptonTextBox)
        Me.WP.Controls.Add(Me.SiteLabel)
        Me.WP.Controls.Add(Me.SiteKryptonTextBox)
        Me.WP.Controls.Add(Me.LookupLabel)
        Me.WP.Controls.Add(Me.LookupKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.WloIdLabel)
        Me.WP.Size = New System.Drawing.Size(888, 569)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(890, 646)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'WloIdLabel
        '
        Me.WloIdLabel.AutoSize = true
        Me.WloIdLabel.Location = New System.Drawing.Point(15, 25)
        Me.WloIdLabel.Name = "WloIdLabel"
        Me.WloIdLabel.Size = New System.Drawing.Size(56, 20)
        Me.WloIdLabel.TabIndex = 0
        Me.WloIdLabel.Text = "Wlo Id:"
        '
        'LookupLabel
        '
        Me.LookupLabel.AutoSize = true
        Me.LookupLabel.Location = New System.Drawing.Point(15, 68)
        Me.LookupLabel.Name = "LookupLabel"
        Me.LookupLabel.Size = New System.Drawing.Size(62, 20)
        Me.LookupLabel.TabIndex = 3
        Me.LookupLabel.Text = "Lookup:"
        '
        'SiteLabel
        '
        Me.SiteLabel.AutoSize = true
        Me.SiteLabel.Location = New System.Drawing.Point(15, 140)
        Me.SiteLabel.Name = "SiteLabel"
        Me.SiteLabel.Size = New System.Drawing.Size(40, 20)
        Me.SiteLabel.TabIndex = 5
        Me.SiteLabel.Text = "Site:"
        '
        'DepartmentLabel
        '
        Me.DepartmentLabel.AutoSize = true
        Me.DepartmentLabel.Location = New System.Drawing.Point(15, 171)
        Me.DepartmentLabel.Name = "DepartmentLabel"
        Me.DepartmentLabel.Size = New System.Drawing.Size(90, 20)
        Me.DepartmentLabel.TabIndex = 7
        Me.DepartmentLabel.Text = "Department:"
        '
        'GroupIdLabel
        '
        Me.GroupIdLabel.AutoSize = true
        Me.GroupIdLabel.Location = New System.Drawing.Point(15, 235)
        Me.GroupIdLabel.Name = "GroupIdLabel"
        Me.GroupIdLabel.Size = New System.Drawing.Size(71, 20)
        Me.GroupIdLabel.TabIndex = 9
        Me.GroupIdLabel.Text = "Group Id:"
        '
        'TeamIdLabel
        '
        Me.TeamIdLabel.AutoSize = true
        Me.TeamIdLabel.Location = New System.Drawing.Point(15, 202)
        Me.TeamIdLabel.Name = "TeamIdLabel"
        Me.TeamIdLabel.Size = New System.Drawing.Size(68, 20)
        Me.TeamIdLabel.TabIndex = 11
        Me.TeamIdLabel.Text = "Team Id:"
        '
        'GlAccount1Label
        '
        Me.GlAccount1Label.AutoSize = true
        Me.GlAccount1Label.Location = New System.Drawing.Point(15, 326)
        Me.GlAccount1Label.Name = "GlAccount1Label"
        Me.GlAccount1Label.Size = New System.Drawing.Size(94, 20)
        Me.GlAccount1Label.TabIndex = 13
        Me.GlAccount1Label.Text = "Gl Account1:"
        '
        'GlAccount2Label
        '
        Me.GlAccount2Label.AutoSize = true
        Me.GlAccount2Label.Location = New System.Drawing.Point(15, 357)
        Me.GlAccount2Label.Name = "GlAccount2Label"
        Me.GlAccount2Label.Size = New System.Drawing.Size(94, 20)
        Me.GlAccount2Label.TabIndex = 15
        Me.GlAccount2Label.Text = "Gl Account2:"
        '
        'GlAccount3Label
        '
        Me.GlAccount3Label.AutoSize = true
        Me.GlAccount3Label.Location = New System.Drawing.Point(15, 388)
        Me.GlAccount3Label.Name = "GlAccount3Label"
        Me.GlAccount3Label.Size = New System.Drawing.Size(94, 20)
        Me.GlAccount3Label.TabIndex = 17
        Me.GlAccount3Label.Text = "Gl Account3:"
        '
        'GlAccount4Label
        '
        Me.GlAccount4Label.AutoSize = true
        Me.GlAccount4Label.Location = New System.Drawing.Point(15, 419)
        Me.GlAccount4Label.Name = "GlAccount4Label"
        Me.GlAccount4Label.Size = New System.Drawing.Size(94, 20)
        Me.GlAccount4Label.TabIndex = 19
        Me.GlAccount4Label.Text = "Gl Account4:"
        '
        'GlAccount5Label
        '
        Me.GlAccount5Label.AutoSize = true
        Me.GlAccount5Label.Location = New System.Drawing.Point(15, 450)
        Me.GlAccount5Label.Name = "GlAccount5Label"
        Me.GlAccount5Label.Size = New System.Drawing.Size(94, 20)
        Me.GlAccount5Label.TabIndex = 21
        Me.GlAccount5Label.Text = "Gl Account5:"
        '
        'CostCenterLabel
        '
        Me.CostCenterLabel.AutoSize = true
        Me.CostCenterLabel.Location = New System.Drawing.Point(15, 295)
        Me.CostCenterLabel.Name = "CostCenterLabel"
        Me.CostCenterLabel.Size = New System.Drawing.Size(92, 20)
        Me.CostCenterLabel.TabIndex = 23
        Me.CostCenterLabel.Text = "Cost Center:"
        '
        'CloseLabel
        '
        Me.CloseLabel.AutoSize = true
        Me.CloseLabel.Location = New System.Drawing.Point(510, 65)
        Me.CloseLabel.Name = "CloseLabel"
        Me.CloseLabel.Size = New System.Drawing.Size(139, 20)
        Me.CloseLabel.TabIndex = 25
        Me.CloseLabel.Text = "Closed:"
        '
        'AnalL0Label
        '
        Me.AnalL0Label.AutoSize = true
        Me.AnalL0Label.Location = New System.Drawing.Point(503, 168)
        Me.AnalL0Label.Name = "AnalL0Label"
        Me.AnalL0Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL0Label.TabIndex = 27
        Me.AnalL0Label.Text = "Anal L0:"
        '
        'AnalL1Label
        '
        Me.AnalL1Label.AutoSize = true
        Me.AnalL1Label.Location = New System.Drawing.Point(503, 199)
        Me.AnalL1Label.Name = "AnalL1Label"
        Me.AnalL1Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL1Label.TabIndex = 29
        Me.AnalL1Label.Text = "Anal L1:"
        '
        'AnalL2Label
        '
        Me.AnalL2Label.AutoSize = true
        Me.AnalL2Label.Location = New System.Drawing.Point(503, 230)
        Me.AnalL2Label.Name = "AnalL2Label"
        Me.AnalL2Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL2Label.TabIndex = 31
        Me.AnalL2Label.Text = "Anal L2:"
        '
        'AnalL3Label
        '
        Me.AnalL3Label.AutoSize = true
        Me.AnalL3Label.Location = New System.Drawing.Point(503, 261)
        Me.AnalL3Label.Name = "AnalL3Label"
        Me.AnalL3Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL3Label.TabIndex = 33
        Me.AnalL3Label.Text = "Anal L3:"
        '
        'AnalL4Label
        '
        Me.AnalL4Label.AutoSize = true
        Me.AnalL4Label.Location = New System.Drawing.Point(503, 292)
        Me.AnalL4Label.Name = "AnalL4Label"
        Me.AnalL4Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL4Label.TabIndex = 35
        Me.AnalL4Label.Text = "Anal L4:"
        '
        'AnalL5Label
        '
        Me.AnalL5Label.AutoSize = true
        Me.AnalL5Label.Location = New System.Drawing.Point(503, 323)
        Me.AnalL5Label.Name = "AnalL5Label"
        Me.AnalL5Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL5Label.TabIndex = 37
        Me.AnalL5Label.Text = "Anal L5:"
        '
        'AnalL6Label
        '
        Me.AnalL6Label.AutoSize = true
        Me.AnalL6Label.Location = New System.Drawing.Point(503, 354)
        Me.AnalL6Label.Name = "AnalL6Label"
        Me.AnalL6Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL6Label.TabIndex = 39
        Me.AnalL6Label.Text = "Anal L6:"
        '
        'AnalL7Label
        '
        Me.AnalL7Label.AutoSize = true
        Me.AnalL7Label.Location = New System.Drawing.Point(503, 385)
        Me.AnalL7Label.Name = "AnalL7Label"
        Me.AnalL7Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL7Label.TabIndex = 41
        Me.AnalL7Label.Text = "Anal L7:"
        '
        'AnalL8Label
        '
        Me.AnalL8Label.AutoSize = true
        Me.AnalL8Label.Location = New System.Drawing.Point(503, 416)
        Me.AnalL8Label.Name = "AnalL8Label"
        Me.AnalL8Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL8Label.TabIndex = 43
        Me.AnalL8Label.Text = "Anal L8:"
        '
        'AnalL9Label
        '
        Me.AnalL9Label.AutoSize = true
        Me.AnalL9Label.Location = New System.Drawing.Point(503, 447)
        Me.AnalL9Label.Name = "AnalL9Label"
        Me.AnalL9Label.Size = New System.Drawing.Size(64, 20)
        Me.AnalL9Label.TabIndex = 45
        Me.AnalL9Label.Text = "Anal L9:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(824, 171)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 156
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(823, 202)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 156
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(824, 233)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel2.TabIndex = 156
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(824, 264)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel3.TabIndex = 156
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(824, 295)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel4.TabIndex = 156
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(824, 326)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel5.TabIndex = 156
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(824, 360)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 156
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(824, 388)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 156
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(824, 419)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 156
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(824, 450)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 156
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(315, 323)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(182, 23)
        Me.KryptonLabel10.TabIndex = 156
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(315, 353)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(158, 25)
        Me.KryptonLabel11.TabIndex = 156
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(315, 384)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(158, 25)
        Me.KryptonLabel13.TabIndex = 156
        Me.KryptonLabel13.Text = "..."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(315, 415)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(158, 25)
        Me.KryptonLabel14.TabIndex = 156
        Me.KryptonLabel14.Text = "..."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(315, 446)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(158, 25)
        Me.KryptonLabel15.TabIndex = 156
        Me.KryptonLabel15.Text = "..."
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = true
        Me.NotesLabel.Location = New System.Drawing.Point(18, 498)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(53, 20)
        Me.NotesLabel.TabIndex = 163
        Me.NotesLabel.Text = "Notes:"
        '
        'WloIdKryptonTextBox
        '
        Me.WloIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "WloId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WloIdKryptonTextBox.Location = New System.Drawing.Point(24, 4)
        Me.WloIdKryptonTextBox.MaxLength = 15
        Me.WloIdKryptonTextBox.Name = "WloIdKryptonTextBox"
        Me.WloIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.WloIdKryptonTextBox.TabIndex = 0
        '
        'WLOBindingSource
        '
        Me.WLOBindingSource.DataSource = GetType(velvatix.BO.HR.WLO)
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "Descriptn", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(306, 25)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(483, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'LookupKryptonTextBox
        '
        Me.LookupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "Lookup", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupKryptonTextBox.Location = New System.Drawing.Point(181, 65)
        Me.LookupKryptonTextBox.MaxLength = 10
        Me.LookupKryptonTextBox.Name = "LookupKryptonTextBox"
        Me.LookupKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LookupKryptonTextBox.TabIndex = 2
        '
        'SiteKryptonTextBox
        '
        Me.SiteKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "Site", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SiteKryptonTextBox.Location = New System.Drawing.Point(181, 137)
        Me.SiteKryptonTextBox.Name = "SiteKryptonTextBox"
        Me.SiteKryptonTextBox.Size = New System.Drawing.Size(160, 23)
        Me.SiteKryptonTextBox.TabIndex = 4
        '
        'DepartmentKryptonTextBox
        '
        Me.DepartmentKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "Department", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DepartmentKryptonTextBox.Location = New System.Drawing.Point(181, 168)
        Me.DepartmentKryptonTextBox.Name = "DepartmentKryptonTextBox"
        Me.DepartmentKryptonTextBox.Size = New System.Drawing.Size(160, 23)
        Me.DepartmentKryptonTextBox.TabIndex = 5
        '
        'GroupIdKryptonTextBox
        '
        Me.GroupIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "GroupId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GroupIdKryptonTextBox.Location = New System.Drawing.Point(181, 232)
        Me.GroupIdKryptonTextBox.Name = "GroupIdKryptonTextBox"
        Me.GroupIdKryptonTextBox.Size = New System.Drawing.Size(160, 23)
        Me.GroupIdKryptonTextBox.TabIndex = 7
        '
        'TeamIdKryptonTextBox
        '
        Me.TeamIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "TeamId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TeamIdKryptonTextBox.Location = New System.Drawing.Point(181, 199)
        Me.TeamIdKryptonTextBox.Name = "TeamIdKryptonTextBox"
        Me.TeamIdKryptonTextBox.Size = New System.Drawing.Size(160, 23)
        Me.TeamIdKryptonTextBox.TabIndex = 6
        '
        'GlAccount1KryptonTextBox
        '
        Me.GlAccount1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "GlAccount1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GlAccount1KryptonTextBox.Location = New System.Drawing.Point(181, 323)
        Me.GlAccount1KryptonTextBox.Name = "GlAccount1KryptonTextBox"
        Me.GlAccount1KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GlAccount1KryptonTextBox.TabIndex = 9
        '
        'GlAccount2KryptonTextBox
        '
        Me.GlAccount2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "GlAccount2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GlAccount2KryptonTextBox.Location = New System.Drawing.Point(181, 354)
        Me.GlAccount2KryptonTextBox.Name = "GlAccount2KryptonTextBox"
        Me.GlAccount2KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GlAccount2KryptonTextBox.TabIndex = 10
        '
        'GlAccount3KryptonTextBox
        '
        Me.GlAccount3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "GlAccount3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GlAccount3KryptonTextBox.Location = New System.Drawing.Point(181, 385)
        Me.GlAccount3KryptonTextBox.Name = "GlAccount3KryptonTextBox"
        Me.GlAccount3KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GlAccount3KryptonTextBox.TabIndex = 11
        '
        'GlAccount4KryptonTextBox
        '
        Me.GlAccount4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "GlAccount4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GlAccount4KryptonTextBox.Location = New System.Drawing.Point(181, 416)
        Me.GlAccount4KryptonTextBox.Name = "GlAccount4KryptonTextBox"
        Me.GlAccount4KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GlAccount4KryptonTextBox.TabIndex = 12
        '
        'GlAccount5KryptonTextBox
        '
        Me.GlAccount5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "GlAccount5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GlAccount5KryptonTextBox.Location = New System.Drawing.Point(181, 447)
        Me.GlAccount5KryptonTextBox.Name = "GlAccount5KryptonTextBox"
        Me.GlAccount5KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GlAccount5KryptonTextBox.TabIndex = 13
        '
        'CostCenterKryptonTextBox
        '
        Me.CostCenterKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "CostCenter", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CostCenterKryptonTextBox.Location = New System.Drawing.Point(181, 292)
        Me.CostCenterKryptonTextBox.Name = "CostCenterKryptonTextBox"
        Me.CostCenterKryptonTextBox.Size = New System.Drawing.Size(160, 23)
        Me.CostCenterKryptonTextBox.TabIndex = 8
        '
        'ClosedKryptonTextBox
        '
        Me.ClosedKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ClosedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "Closed", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ClosedKryptonTextBox.Location = New System.Drawing.Point(739, 65)
        Me.ClosedKryptonTextBox.MaxLength = 1
        Me.ClosedKryptonTextBox.Name = "ClosedKryptonTextBox"
        Me.ClosedKryptonTextBox.Size = New System.Drawing.Size(50, 23)
        Me.ClosedKryptonTextBox.TabIndex = 3
        '
        'AnalL0KryptonTextBox
        '
        Me.AnalL0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL0", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL0KryptonTextBox.Location = New System.Drawing.Point(661, 168)
        Me.AnalL0KryptonTextBox.Name = "AnalL0KryptonTextBox"
        Me.AnalL0KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL0KryptonTextBox.TabIndex = 14
        '
        'AnalL1KryptonTextBox
        '
        Me.AnalL1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL1KryptonTextBox.Location = New System.Drawing.Point(661, 199)
        Me.AnalL1KryptonTextBox.Name = "AnalL1KryptonTextBox"
        Me.AnalL1KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL1KryptonTextBox.TabIndex = 15
        '
        'AnalL2KryptonTextBox
        '
        Me.AnalL2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL2KryptonTextBox.Location = New System.Drawing.Point(661, 230)
        Me.AnalL2KryptonTextBox.Name = "AnalL2KryptonTextBox"
        Me.AnalL2KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL2KryptonTextBox.TabIndex = 16
        '
        'AnalL3KryptonTextBox
        '
        Me.AnalL3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL3KryptonTextBox.Location = New System.Drawing.Point(661, 261)
        Me.AnalL3KryptonTextBox.Name = "AnalL3KryptonTextBox"
        Me.AnalL3KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL3KryptonTextBox.TabIndex = 17
        '
        'AnalL4KryptonTextBox
        '
        Me.AnalL4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL4KryptonTextBox.Location = New System.Drawing.Point(661, 292)
        Me.AnalL4KryptonTextBox.Name = "AnalL4KryptonTextBox"
        Me.AnalL4KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL4KryptonTextBox.TabIndex = 18
        '
        'AnalL5KryptonTextBox
        '
        Me.AnalL5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL5KryptonTextBox.Location = New System.Drawing.Point(661, 323)
        Me.AnalL5KryptonTextBox.Name = "AnalL5KryptonTextBox"
        Me.AnalL5KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL5KryptonTextBox.TabIndex = 19
        '
        'AnalL6KryptonTextBox
        '
        Me.AnalL6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL6", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL6KryptonTextBox.Location = New System.Drawing.Point(661, 354)
        Me.AnalL6KryptonTextBox.Name = "AnalL6KryptonTextBox"
        Me.AnalL6KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL6KryptonTextBox.TabIndex = 20
        '
        'AnalL7KryptonTextBox
        '
        Me.AnalL7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL7", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL7KryptonTextBox.Location = New System.Drawing.Point(661, 385)
        Me.AnalL7KryptonTextBox.Name = "AnalL7KryptonTextBox"
        Me.AnalL7KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL7KryptonTextBox.TabIndex = 21
        '
        'AnalL8KryptonTextBox
        '
        Me.AnalL8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL8", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL8KryptonTextBox.Location = New System.Drawing.Point(661, 416)
        Me.AnalL8KryptonTextBox.Name = "AnalL8KryptonTextBox"
        Me.AnalL8KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL8KryptonTextBox.TabIndex = 22
        '
        'AnalL9KryptonTextBox
        '
        Me.AnalL9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "AnalL9", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalL9KryptonTextBox.Location = New System.Drawing.Point(661, 447)
        Me.AnalL9KryptonTextBox.Name = "AnalL9KryptonTextBox"
        Me.AnalL9KryptonTextBox.Size = New System.Drawing.Size(128, 23)
        Me.AnalL9KryptonTextBox.TabIndex = 23
        '
        'key
        '
        Me.key.Controls.Add(Me.WloIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(157, 21)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(143, 34)
        Me.key.TabIndex = 0
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Me.AnalL0Label
        Me.QueryLink7.LinkSourceCode = "L0"
        Me.QueryLink7.LinkTextBox = Me.AnalL0KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(797, 168)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 157
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Me.AnalL1Label
        Me.QueryLink1.LinkSourceCode = "L1"
        Me.QueryLink1.LinkTextBox = Me.AnalL1KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(796, 199)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 157
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Me.AnalL2Label
        Me.QueryLink2.LinkSourceCode = "L2"
        Me.QueryLink2.LinkTextBox = Me.AnalL2KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(797, 230)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 157
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.LinkLabel = Me.AnalL3Label
        Me.QueryLink3.LinkSourceCode = "L3"
        Me.QueryLink3.LinkTextBox = Me.AnalL3KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(797, 261)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 157
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.LinkLabel = Me.AnalL4Label
        Me.QueryLink4.LinkSourceCode = "L4"
        Me.QueryLink4.LinkTextBox = Me.AnalL4KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(797, 292)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 157
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.LinkLabel = Me.AnalL5Label
        Me.QueryLink5.LinkSourceCode = "L5"
        Me.QueryLink5.LinkTextBox = Me.AnalL5KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(797, 323)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 157
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Me.AnalL6Label
        Me.QueryLink6.LinkSourceCode = "L6"
        Me.QueryLink6.LinkTextBox = Me.AnalL6KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(797, 357)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 157
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.LinkLabel = Me.AnalL7Label
        Me.QueryLink8.LinkSourceCode = "L7"
        Me.QueryLink8.LinkTextBox = Me.AnalL7KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(797, 385)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 157
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.LinkLabel = Me.AnalL8Label
        Me.QueryLink9.LinkSourceCode = "L8"
        Me.QueryLink9.LinkTextBox = Me.AnalL8KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(797, 416)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 157
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.LinkLabel = Me.AnalL9Label
        Me.QueryLink10.LinkSourceCode = "L9"
        Me.QueryLink10.LinkTextBox = Me.AnalL9KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(797, 447)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 157
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "CA"
        Me.QueryLink11.LinkTextBox = Me.GlAccount1KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(288, 323)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 157
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "CA"
        Me.QueryLink12.LinkTextBox = Me.GlAccount2KryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(288, 354)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink12.TabIndex = 157
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Me.KryptonLabel13
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "CA"
        Me.QueryLink13.LinkTextBox = Me.GlAccount3KryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(288, 385)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink13.TabIndex = 157
        '
        'QueryLink14
        '
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Me.KryptonLabel14
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "CA"
        Me.QueryLink14.LinkTextBox = Me.GlAccount4KryptonTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(288, 416)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink14.TabIndex = 157
        '
        'QueryLink15
        '
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Me.KryptonLabel15
        Me.QueryLink15.LinkLabel = Nothing
        Me.QueryLink15.LinkSourceCode = "CA"
        Me.QueryLink15.LinkTextBox = Me.GlAccount5KryptonTextBox
        Me.QueryLink15.Location = New System.Drawing.Point(288, 447)
        Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = ""
        Me.QueryLink15.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink15.TabIndex = 157
        '
        'lbAnalysis
        '
        Me.lbAnalysis.AutoSize = true
        Me.lbAnalysis.CustomStyle = "stTitle"
        Me.lbAnalysis.Location = New System.Drawing.Point(483, 115)
        Me.lbAnalysis.Name = "lbAnalysis"
        Me.lbAnalysis.Size = New System.Drawing.Size(100, 30)
        Me.lbAnalysis.TabIndex = 163
        Me.lbAnalysis.Text = "Analysis"
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WLOBindingSource, "Notes", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(181, 495)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(608, 23)
        Me.NotesKryptonTextBox.TabIndex = 164
        '
        'WLOUI
        '
        Me.Size = New System.Drawing.Size(890, 646)
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.WLOBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        Me.key.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents WloIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WLOBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ClosedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CostCenterKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GlAccount5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GlAccount4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GlAccount3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GlAccount2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GlAccount1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TeamIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DepartmentKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SiteKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalL0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink15 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink14 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents lbAnalysis As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalL0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CloseLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CostCenterLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GlAccount5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GlAccount4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GlAccount3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GlAccount2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GlAccount1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TeamIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DepartmentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SiteLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WloIdLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
