Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ARTUI
    Inherits UI.UIGenPart
    Private components As System.ComponentModel.IContainer

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Winforms Form Designer
    'It can be modified using the Winforms Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.AssetTemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LookupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.lbTemplateName = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF0Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF6Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF7Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF8Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF9Label = New Gizmox.WebGUI.Forms.Label()
        Me.BaseMethLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BasePercLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StartPerdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EndPerdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BsAcLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PlAcLabel = New Gizmox.WebGUI.Forms.Label()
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
        Me.AssetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BasePostFinValLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.ARTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AssetTemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ARTNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabDEPNRULES = New Gizmox.WebGUI.Forms.TabPage()
        Me.BasePostFinValKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PlAcLink = New velvatix.UI.QueryLink()
        Me.PlAcKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BsAcLink = New velvatix.UI.QueryLink()
        Me.BsAcKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EndPerdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StartPerdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BasePercKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseMethKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CALCULATION = New Gizmox.WebGUI.Forms.Label()
        Me.LEDGERACCOUNTS = New Gizmox.WebGUI.Forms.Label()
        Me.tabANAL_F = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.AnalF9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.AnalF5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.AnalF8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.AnalF4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.AnalF7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.AnalF3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.AnalF6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.AnalF2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.AnalF1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.AnalF0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.AssetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ARTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ARTNavigator.SuspendLayout()
        Me.tabDEPNRULES.SuspendLayout()
        Me.tabANAL_F.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ARTNavigator)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(875, 523)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(877, 600)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'AssetTemplateLabel
        '
        Me.AssetTemplateLabel.AutoSize = True
        Me.AssetTemplateLabel.Location = New System.Drawing.Point(19, 27)
        Me.AssetTemplateLabel.Name = "AssetTemplateLabel"
        Me.AssetTemplateLabel.Size = New System.Drawing.Size(115, 20)
        Me.AssetTemplateLabel.TabIndex = 0
        Me.AssetTemplateLabel.Text = "Asset Template:"
        '
        'LookupLabel
        '
        Me.LookupLabel.AutoSize = True
        Me.LookupLabel.Location = New System.Drawing.Point(19, 60)
        Me.LookupLabel.Name = "LookupLabel"
        Me.LookupLabel.Size = New System.Drawing.Size(62, 20)
        Me.LookupLabel.TabIndex = 2
        Me.LookupLabel.Text = "Lookup:"
        '
        'lbTemplateName
        '
        Me.lbTemplateName.AutoSize = True
        Me.lbTemplateName.Location = New System.Drawing.Point(19, 88)
        Me.lbTemplateName.Name = "lbTemplateName"
        Me.lbTemplateName.Size = New System.Drawing.Size(54, 20)
        Me.lbTemplateName.TabIndex = 4
        Me.lbTemplateName.Text = "Name:"
        '
        'AnalF0Label
        '
        Me.AnalF0Label.AutoSize = True
        Me.AnalF0Label.Location = New System.Drawing.Point(48, 32)
        Me.AnalF0Label.Name = "AnalF0Label"
        Me.AnalF0Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF0Label.TabIndex = 0
        Me.AnalF0Label.Text = "Anal F0:"
        '
        'AnalF1Label
        '
        Me.AnalF1Label.AutoSize = True
        Me.AnalF1Label.Location = New System.Drawing.Point(48, 59)
        Me.AnalF1Label.Name = "AnalF1Label"
        Me.AnalF1Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF1Label.TabIndex = 2
        Me.AnalF1Label.Text = "Anal F1:"
        '
        'AnalF2Label
        '
        Me.AnalF2Label.AutoSize = True
        Me.AnalF2Label.Location = New System.Drawing.Point(48, 87)
        Me.AnalF2Label.Name = "AnalF2Label"
        Me.AnalF2Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF2Label.TabIndex = 4
        Me.AnalF2Label.Text = "Anal F2:"
        '
        'AnalF3Label
        '
        Me.AnalF3Label.AutoSize = True
        Me.AnalF3Label.Location = New System.Drawing.Point(48, 115)
        Me.AnalF3Label.Name = "AnalF3Label"
        Me.AnalF3Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF3Label.TabIndex = 6
        Me.AnalF3Label.Text = "Anal F3:"
        '
        'AnalF4Label
        '
        Me.AnalF4Label.AutoSize = True
        Me.AnalF4Label.Location = New System.Drawing.Point(48, 143)
        Me.AnalF4Label.Name = "AnalF4Label"
        Me.AnalF4Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF4Label.TabIndex = 8
        Me.AnalF4Label.Text = "Anal F4:"
        '
        'AnalF5Label
        '
        Me.AnalF5Label.AutoSize = True
        Me.AnalF5Label.Location = New System.Drawing.Point(48, 172)
        Me.AnalF5Label.Name = "AnalF5Label"
        Me.AnalF5Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF5Label.TabIndex = 10
        Me.AnalF5Label.Text = "Anal F5:"
        '
        'AnalF6Label
        '
        Me.AnalF6Label.AutoSize = True
        Me.AnalF6Label.Location = New System.Drawing.Point(48, 200)
        Me.AnalF6Label.Name = "AnalF6Label"
        Me.AnalF6Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF6Label.TabIndex = 12
        Me.AnalF6Label.Text = "Anal F6:"
        '
        'AnalF7Label
        '
        Me.AnalF7Label.AutoSize = True
        Me.AnalF7Label.Location = New System.Drawing.Point(48, 228)
        Me.AnalF7Label.Name = "AnalF7Label"
        Me.AnalF7Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF7Label.TabIndex = 14
        Me.AnalF7Label.Text = "Anal F7:"
        '
        'AnalF8Label
        '
        Me.AnalF8Label.AutoSize = True
        Me.AnalF8Label.Location = New System.Drawing.Point(48, 255)
        Me.AnalF8Label.Name = "AnalF8Label"
        Me.AnalF8Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF8Label.TabIndex = 16
        Me.AnalF8Label.Text = "Anal F8:"
        '
        'AnalF9Label
        '
        Me.AnalF9Label.Location = New System.Drawing.Point(48, 284)
        Me.AnalF9Label.Name = "AnalF9Label"
        Me.AnalF9Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalF9Label.TabIndex = 18
        Me.AnalF9Label.Text = "Anal F9:"
        '
        'BaseMethLabel
        '
        Me.BaseMethLabel.AutoSize = True
        Me.BaseMethLabel.Location = New System.Drawing.Point(18, 76)
        Me.BaseMethLabel.Name = "BaseMethLabel"
        Me.BaseMethLabel.Size = New System.Drawing.Size(84, 20)
        Me.BaseMethLabel.TabIndex = 50
        Me.BaseMethLabel.Text = "Base Meth:"
        '
        'BasePercLabel
        '
        Me.BasePercLabel.AutoSize = True
        Me.BasePercLabel.Location = New System.Drawing.Point(18, 104)
        Me.BasePercLabel.Name = "BasePercLabel"
        Me.BasePercLabel.Size = New System.Drawing.Size(82, 20)
        Me.BasePercLabel.TabIndex = 51
        Me.BasePercLabel.Text = "Base Perc:"
        '
        'StartPerdLabel
        '
        Me.StartPerdLabel.AutoSize = True
        Me.StartPerdLabel.Location = New System.Drawing.Point(18, 132)
        Me.StartPerdLabel.Name = "StartPerdLabel"
        Me.StartPerdLabel.Size = New System.Drawing.Size(80, 20)
        Me.StartPerdLabel.TabIndex = 52
        Me.StartPerdLabel.Text = "Start Perd:"
        '
        'EndPerdLabel
        '
        Me.EndPerdLabel.AutoSize = True
        Me.EndPerdLabel.Location = New System.Drawing.Point(18, 160)
        Me.EndPerdLabel.Name = "EndPerdLabel"
        Me.EndPerdLabel.Size = New System.Drawing.Size(75, 20)
        Me.EndPerdLabel.TabIndex = 53
        Me.EndPerdLabel.Text = "End Perd:"
        '
        'BsAcLabel
        '
        Me.BsAcLabel.AutoSize = True
        Me.BsAcLabel.Location = New System.Drawing.Point(467, 75)
        Me.BsAcLabel.Name = "BsAcLabel"
        Me.BsAcLabel.Size = New System.Drawing.Size(53, 20)
        Me.BsAcLabel.TabIndex = 54
        Me.BsAcLabel.Text = "Bs Ac:"
        '
        'PlAcLabel
        '
        Me.PlAcLabel.AutoSize = True
        Me.PlAcLabel.Location = New System.Drawing.Point(467, 103)
        Me.PlAcLabel.Name = "PlAcLabel"
        Me.PlAcLabel.Size = New System.Drawing.Size(49, 20)
        Me.PlAcLabel.TabIndex = 55
        Me.PlAcLabel.Text = "Pl Ac:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(407, 32)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(407, 60)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel2.TabIndex = 2
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(407, 88)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel3.TabIndex = 4
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(407, 116)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel4.TabIndex = 6
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(407, 144)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel5.TabIndex = 8
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(407, 172)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 10
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(407, 200)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 12
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(407, 228)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 14
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(407, 256)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 16
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(407, 284)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel10.TabIndex = 18
        Me.KryptonLabel10.Text = "..."
        '
        'AssetCodeLabel
        '
        Me.AssetCodeLabel.AutoSize = True
        Me.AssetCodeLabel.Location = New System.Drawing.Point(19, 124)
        Me.AssetCodeLabel.Name = "AssetCodeLabel"
        Me.AssetCodeLabel.Size = New System.Drawing.Size(90, 20)
        Me.AssetCodeLabel.TabIndex = 6
        Me.AssetCodeLabel.Text = "Asset Code:"
        '
        'BasePostFinValLabel
        '
        Me.BasePostFinValLabel.AutoSize = True
        Me.BasePostFinValLabel.Location = New System.Drawing.Point(18, 188)
        Me.BasePostFinValLabel.Name = "BasePostFinValLabel"
        Me.BasePostFinValLabel.Size = New System.Drawing.Size(120, 20)
        Me.BasePostFinValLabel.TabIndex = 53
        Me.BasePostFinValLabel.Text = "Final Base Value"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(836, 76)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel11.TabIndex = 54
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(836, 102)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 55
        Me.KryptonLabel12.Text = "..."
        '
        'ARTBindingSource
        '
        Me.ARTBindingSource.DataSource = GetType(velvatix.BO.FA.ART)
        '
        'AssetTemplateKryptonTextBox
        '
        Me.AssetTemplateKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AssetTemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AssetTemplate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.AssetTemplateKryptonTextBox.Location = New System.Drawing.Point(40, 9)
        Me.AssetTemplateKryptonTextBox.MaxLength = 15
        Me.AssetTemplateKryptonTextBox.Name = "AssetTemplateKryptonTextBox"
        Me.AssetTemplateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AssetTemplateKryptonTextBox.TabIndex = 0
        '
        'LookupKryptonTextBox
        '
        Me.LookupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupKryptonTextBox.Location = New System.Drawing.Point(212, 57)
        Me.LookupKryptonTextBox.Name = "LookupKryptonTextBox"
        Me.LookupKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LookupKryptonTextBox.TabIndex = 1
        '
        'NameKryptonTextBox
        '
        Me.NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameKryptonTextBox.Location = New System.Drawing.Point(212, 85)
        Me.NameKryptonTextBox.Name = "NameKryptonTextBox"
        Me.NameKryptonTextBox.Size = New System.Drawing.Size(454, 23)
        Me.NameKryptonTextBox.TabIndex = 2
        '
        'ARTNavigator
        '
        Me.ARTNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.ARTNavigator.Controls.Add(Me.tabDEPNRULES)
        Me.ARTNavigator.Controls.Add(Me.tabANAL_F)
        Me.ARTNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ARTNavigator.Location = New System.Drawing.Point(0, 171)
        Me.ARTNavigator.Name = "ARTNavigator"
        Me.ARTNavigator.SelectedIndex = 1
        Me.ARTNavigator.Size = New System.Drawing.Size(875, 352)
        Me.ARTNavigator.TabIndex = 1
        Me.ARTNavigator.Text = "KryptonNavigator1"
        '
        'tabDEPNRULES
        '
        Me.tabDEPNRULES.AutoScroll = True
        Me.tabDEPNRULES.Controls.Add(Me.BasePostFinValKryptonTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.PlAcLink)
        Me.tabDEPNRULES.Controls.Add(Me.BsAcLink)
        Me.tabDEPNRULES.Controls.Add(Me.KryptonLabel12)
        Me.tabDEPNRULES.Controls.Add(Me.PlAcLabel)
        Me.tabDEPNRULES.Controls.Add(Me.PlAcKryptonTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.KryptonLabel11)
        Me.tabDEPNRULES.Controls.Add(Me.BsAcLabel)
        Me.tabDEPNRULES.Controls.Add(Me.BsAcKryptonTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BasePostFinValLabel)
        Me.tabDEPNRULES.Controls.Add(Me.EndPerdLabel)
        Me.tabDEPNRULES.Controls.Add(Me.EndPerdKryptonTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.StartPerdLabel)
        Me.tabDEPNRULES.Controls.Add(Me.StartPerdKryptonTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BasePercLabel)
        Me.tabDEPNRULES.Controls.Add(Me.BasePercKryptonTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BaseMethLabel)
        Me.tabDEPNRULES.Controls.Add(Me.BaseMethKryptonTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.CALCULATION)
        Me.tabDEPNRULES.Controls.Add(Me.LEDGERACCOUNTS)
        Me.tabDEPNRULES.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabDEPNRULES.Location = New System.Drawing.Point(0, 0)
        Me.tabDEPNRULES.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabDEPNRULES.Name = "tabDEPNRULES"
        Me.tabDEPNRULES.Size = New System.Drawing.Size(867, 326)
        Me.tabDEPNRULES.TabIndex = 0
        Me.tabDEPNRULES.Text = "Depreciation Rules"
        '
        'BasePostFinValKryptonTextBox
        '
        Me.BasePostFinValKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "BasePostFinVal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePostFinValKryptonTextBox.Location = New System.Drawing.Point(263, 184)
        Me.BasePostFinValKryptonTextBox.Name = "BasePostFinValKryptonTextBox"
        Me.BasePostFinValKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePostFinValKryptonTextBox.TabIndex = 4
        '
        'PlAcLink
        '
        Me.PlAcLink.AutoSize = True
        Me.PlAcLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PlAcLink.BackColor = System.Drawing.Color.Transparent
        Me.PlAcLink.DescriptionLabel = Me.KryptonLabel12
        Me.PlAcLink.LinkLabel = Nothing
        Me.PlAcLink.LinkSourceCode = "CA"
        Me.PlAcLink.LinkTextBox = Me.PlAcKryptonTextBox
        Me.PlAcLink.Location = New System.Drawing.Point(800, 102)
        Me.PlAcLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PlAcLink.Name = "PlAcLink"
        Me.PlAcLink.Prompt = "Select P&L Depreciation Account"
        Me.PlAcLink.Size = New System.Drawing.Size(29, 20)
        Me.PlAcLink.TabIndex = 58
        Me.PlAcLink.TabStop = False
        '
        'PlAcKryptonTextBox
        '
        Me.PlAcKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "PlAc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PlAcKryptonTextBox.Location = New System.Drawing.Point(694, 100)
        Me.PlAcKryptonTextBox.Name = "PlAcKryptonTextBox"
        Me.PlAcKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PlAcKryptonTextBox.TabIndex = 6
        '
        'BsAcLink
        '
        Me.BsAcLink.AutoSize = True
        Me.BsAcLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BsAcLink.BackColor = System.Drawing.Color.Transparent
        Me.BsAcLink.DescriptionLabel = Me.KryptonLabel11
        Me.BsAcLink.LinkLabel = Nothing
        Me.BsAcLink.LinkSourceCode = "CA"
        Me.BsAcLink.LinkTextBox = Me.BsAcKryptonTextBox
        Me.BsAcLink.Location = New System.Drawing.Point(800, 74)
        Me.BsAcLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.BsAcLink.Name = "BsAcLink"
        Me.BsAcLink.Prompt = "Select Balance Sheet Depreciation Account"
        Me.BsAcLink.Size = New System.Drawing.Size(29, 20)
        Me.BsAcLink.TabIndex = 57
        Me.BsAcLink.TabStop = False
        '
        'BsAcKryptonTextBox
        '
        Me.BsAcKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "BsAc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BsAcKryptonTextBox.Location = New System.Drawing.Point(694, 72)
        Me.BsAcKryptonTextBox.Name = "BsAcKryptonTextBox"
        Me.BsAcKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BsAcKryptonTextBox.TabIndex = 5
        '
        'EndPerdKryptonTextBox
        '
        Me.EndPerdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "EndPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EndPerdKryptonTextBox.Location = New System.Drawing.Point(263, 156)
        Me.EndPerdKryptonTextBox.Name = "EndPerdKryptonTextBox"
        Me.EndPerdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EndPerdKryptonTextBox.TabIndex = 3
        '
        'StartPerdKryptonTextBox
        '
        Me.StartPerdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "StartPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StartPerdKryptonTextBox.Location = New System.Drawing.Point(263, 128)
        Me.StartPerdKryptonTextBox.Name = "StartPerdKryptonTextBox"
        Me.StartPerdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StartPerdKryptonTextBox.TabIndex = 2
        '
        'BasePercKryptonTextBox
        '
        Me.BasePercKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "BasePerc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePercKryptonTextBox.Location = New System.Drawing.Point(263, 100)
        Me.BasePercKryptonTextBox.Name = "BasePercKryptonTextBox"
        Me.BasePercKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePercKryptonTextBox.TabIndex = 1
        '
        'BaseMethKryptonTextBox
        '
        Me.BaseMethKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "BaseMeth", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseMethKryptonTextBox.Location = New System.Drawing.Point(263, 72)
        Me.BaseMethKryptonTextBox.Name = "BaseMethKryptonTextBox"
        Me.BaseMethKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseMethKryptonTextBox.TabIndex = 0
        '
        'CALCULATION
        '
        Me.CALCULATION.AllowDrop = True
        Me.CALCULATION.CustomStyle = "stTitle"
        Me.CALCULATION.Location = New System.Drawing.Point(5, 18)
        Me.CALCULATION.Name = "CALCULATION"
        Me.CALCULATION.Size = New System.Drawing.Size(128, 30)
        Me.CALCULATION.TabIndex = 48
        Me.CALCULATION.Text = "Calculation"
        '
        'LEDGERACCOUNTS
        '
        Me.LEDGERACCOUNTS.AutoSize = True
        Me.LEDGERACCOUNTS.CustomStyle = "stTitle"
        Me.LEDGERACCOUNTS.Location = New System.Drawing.Point(448, 18)
        Me.LEDGERACCOUNTS.Name = "LEDGERACCOUNTS"
        Me.LEDGERACCOUNTS.Size = New System.Drawing.Size(186, 30)
        Me.LEDGERACCOUNTS.TabIndex = 47
        Me.LEDGERACCOUNTS.Text = "Ledger Accounts"
        '
        'tabANAL_F
        '
        Me.tabANAL_F.AutoScroll = True
        Me.tabANAL_F.Controls.Add(Me.QueryLink11)
        Me.tabANAL_F.Controls.Add(Me.QueryLink7)
        Me.tabANAL_F.Controls.Add(Me.QueryLink10)
        Me.tabANAL_F.Controls.Add(Me.QueryLink6)
        Me.tabANAL_F.Controls.Add(Me.QueryLink9)
        Me.tabANAL_F.Controls.Add(Me.QueryLink5)
        Me.tabANAL_F.Controls.Add(Me.QueryLink8)
        Me.tabANAL_F.Controls.Add(Me.QueryLink4)
        Me.tabANAL_F.Controls.Add(Me.QueryLink3)
        Me.tabANAL_F.Controls.Add(Me.QueryLink2)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel10)
        Me.tabANAL_F.Controls.Add(Me.AnalF9Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF9KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel9)
        Me.tabANAL_F.Controls.Add(Me.AnalF8Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF8KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel8)
        Me.tabANAL_F.Controls.Add(Me.AnalF7Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF7KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel7)
        Me.tabANAL_F.Controls.Add(Me.AnalF6Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF6KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel6)
        Me.tabANAL_F.Controls.Add(Me.AnalF5Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF5KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel5)
        Me.tabANAL_F.Controls.Add(Me.AnalF4Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF4KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel4)
        Me.tabANAL_F.Controls.Add(Me.AnalF3Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF3KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel3)
        Me.tabANAL_F.Controls.Add(Me.AnalF2Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF2KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel2)
        Me.tabANAL_F.Controls.Add(Me.AnalF1Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF1KryptonTextBox)
        Me.tabANAL_F.Controls.Add(Me.KryptonLabel1)
        Me.tabANAL_F.Controls.Add(Me.AnalF0Label)
        Me.tabANAL_F.Controls.Add(Me.AnalF0KryptonTextBox)
        Me.tabANAL_F.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabANAL_F.Location = New System.Drawing.Point(0, 0)
        Me.tabANAL_F.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabANAL_F.Name = "tabANAL_F"
        Me.tabANAL_F.Size = New System.Drawing.Size(867, 326)
        Me.tabANAL_F.TabIndex = 1
        Me.tabANAL_F.Text = "Asset Attribute"
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.LinkLabel = Me.AnalF9Label
        Me.QueryLink11.LinkSourceCode = "F9"
        Me.QueryLink11.LinkTextBox = Me.AnalF9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(379, 285)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select Asset Template"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink11.TabIndex = 59
        Me.QueryLink11.TabStop = False
        '
        'AnalF9KryptonTextBox
        '
        Me.AnalF9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF9KryptonTextBox.Location = New System.Drawing.Point(211, 280)
        Me.AnalF9KryptonTextBox.Name = "AnalF9KryptonTextBox"
        Me.AnalF9KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF9KryptonTextBox.TabIndex = 9
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink7.LinkLabel = Me.AnalF5Label
        Me.QueryLink7.LinkSourceCode = "F5"
        Me.QueryLink7.LinkTextBox = Me.AnalF5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(379, 173)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select Asset Template"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink7.TabIndex = 59
        Me.QueryLink7.TabStop = False
        '
        'AnalF5KryptonTextBox
        '
        Me.AnalF5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF5KryptonTextBox.Location = New System.Drawing.Point(211, 168)
        Me.AnalF5KryptonTextBox.Name = "AnalF5KryptonTextBox"
        Me.AnalF5KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF5KryptonTextBox.TabIndex = 5
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.LinkLabel = Me.AnalF8Label
        Me.QueryLink10.LinkSourceCode = "F8"
        Me.QueryLink10.LinkTextBox = Me.AnalF8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(379, 257)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select Asset Template"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink10.TabIndex = 59
        Me.QueryLink10.TabStop = False
        '
        'AnalF8KryptonTextBox
        '
        Me.AnalF8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF8KryptonTextBox.Location = New System.Drawing.Point(211, 252)
        Me.AnalF8KryptonTextBox.Name = "AnalF8KryptonTextBox"
        Me.AnalF8KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF8KryptonTextBox.TabIndex = 8
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink6.LinkLabel = Me.AnalF4Label
        Me.QueryLink6.LinkSourceCode = "F4"
        Me.QueryLink6.LinkTextBox = Me.AnalF4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(379, 145)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select Asset Template"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink6.TabIndex = 59
        Me.QueryLink6.TabStop = False
        '
        'AnalF4KryptonTextBox
        '
        Me.AnalF4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF4KryptonTextBox.Location = New System.Drawing.Point(211, 140)
        Me.AnalF4KryptonTextBox.Name = "AnalF4KryptonTextBox"
        Me.AnalF4KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF4KryptonTextBox.TabIndex = 4
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.LinkLabel = Me.AnalF7Label
        Me.QueryLink9.LinkSourceCode = "F7"
        Me.QueryLink9.LinkTextBox = Me.AnalF7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(379, 229)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select Asset Template"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink9.TabIndex = 59
        Me.QueryLink9.TabStop = False
        '
        'AnalF7KryptonTextBox
        '
        Me.AnalF7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF7KryptonTextBox.Location = New System.Drawing.Point(211, 224)
        Me.AnalF7KryptonTextBox.Name = "AnalF7KryptonTextBox"
        Me.AnalF7KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF7KryptonTextBox.TabIndex = 7
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink5.LinkLabel = Me.AnalF3Label
        Me.QueryLink5.LinkSourceCode = "F3"
        Me.QueryLink5.LinkTextBox = Me.AnalF3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(379, 117)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select Asset Template"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink5.TabIndex = 59
        Me.QueryLink5.TabStop = False
        '
        'AnalF3KryptonTextBox
        '
        Me.AnalF3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF3KryptonTextBox.Location = New System.Drawing.Point(211, 112)
        Me.AnalF3KryptonTextBox.Name = "AnalF3KryptonTextBox"
        Me.AnalF3KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF3KryptonTextBox.TabIndex = 3
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.LinkLabel = Me.AnalF6Label
        Me.QueryLink8.LinkSourceCode = "F6"
        Me.QueryLink8.LinkTextBox = Me.AnalF6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(379, 201)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select Asset Template"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink8.TabIndex = 59
        Me.QueryLink8.TabStop = False
        '
        'AnalF6KryptonTextBox
        '
        Me.AnalF6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF6KryptonTextBox.Location = New System.Drawing.Point(211, 196)
        Me.AnalF6KryptonTextBox.Name = "AnalF6KryptonTextBox"
        Me.AnalF6KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF6KryptonTextBox.TabIndex = 6
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink4.LinkLabel = Me.AnalF2Label
        Me.QueryLink4.LinkSourceCode = "F2"
        Me.QueryLink4.LinkTextBox = Me.AnalF2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(379, 89)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Asset Template"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink4.TabIndex = 59
        Me.QueryLink4.TabStop = False
        '
        'AnalF2KryptonTextBox
        '
        Me.AnalF2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF2KryptonTextBox.Location = New System.Drawing.Point(211, 84)
        Me.AnalF2KryptonTextBox.Name = "AnalF2KryptonTextBox"
        Me.AnalF2KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF2KryptonTextBox.TabIndex = 2
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink3.LinkLabel = Me.AnalF1Label
        Me.QueryLink3.LinkSourceCode = "F1"
        Me.QueryLink3.LinkTextBox = Me.AnalF1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(379, 61)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Asset Template"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink3.TabIndex = 59
        Me.QueryLink3.TabStop = False
        '
        'AnalF1KryptonTextBox
        '
        Me.AnalF1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF1KryptonTextBox.Location = New System.Drawing.Point(211, 56)
        Me.AnalF1KryptonTextBox.Name = "AnalF1KryptonTextBox"
        Me.AnalF1KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF1KryptonTextBox.TabIndex = 1
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink2.LinkLabel = Me.AnalF0Label
        Me.QueryLink2.LinkSourceCode = "F0"
        Me.QueryLink2.LinkTextBox = Me.AnalF0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(379, 31)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Asset Template"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 59
        Me.QueryLink2.TabStop = False
        '
        'AnalF0KryptonTextBox
        '
        Me.AnalF0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AnalF0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF0KryptonTextBox.Location = New System.Drawing.Point(211, 28)
        Me.AnalF0KryptonTextBox.Name = "AnalF0KryptonTextBox"
        Me.AnalF0KryptonTextBox.Size = New System.Drawing.Size(162, 23)
        Me.AnalF0KryptonTextBox.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoScroll = True
        Me.KryptonPanel1.Controls.Add(Me.AssetCodeLabel)
        Me.KryptonPanel1.Controls.Add(Me.AssetCodeKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.lbTemplateName)
        Me.KryptonPanel1.Controls.Add(Me.NameKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.LookupLabel)
        Me.KryptonPanel1.Controls.Add(Me.LookupKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.AssetTemplateLabel)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(875, 171)
        Me.KryptonPanel1.TabIndex = 0
        '
        'AssetCodeKryptonTextBox
        '
        Me.AssetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARTBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeKryptonTextBox.Location = New System.Drawing.Point(212, 121)
        Me.AssetCodeKryptonTextBox.Name = "AssetCodeKryptonTextBox"
        Me.AssetCodeKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.AssetCodeKryptonTextBox.TabIndex = 3
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.AssetTemplateKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(172, 15)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(278, 37)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "ART"
        Me.QueryLink1.LinkTextBox = Me.AssetTemplateKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(146, 10)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Asset Template"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 58
        Me.QueryLink1.TabStop = False
        '
        'ARTUI
        '
        Me.Size = New System.Drawing.Size(877, 600)
        '
        'WP
        '
        Me.WP.ResumeLayout(False)
        '
        'Part
        '
        Me.Part.ResumeLayout(False)
        CType(Me.ARTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ARTNavigator.ResumeLayout(False)
        Me.tabDEPNRULES.ResumeLayout(False)
        Me.tabANAL_F.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AssetTemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ARTBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ARTNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabDEPNRULES As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabANAL_F As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CALCULATION As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LEDGERACCOUNTS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EndPerdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StartPerdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BasePercKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseMethKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PlAcKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BsAcKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PlAcLink As velvatix.UI.QueryLink
    Friend WithEvents BsAcLink As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents AssetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BasePostFinValKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PlAcLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BsAcLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BasePostFinValLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EndPerdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StartPerdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BasePercLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseMethLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTemplateName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetTemplateLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
