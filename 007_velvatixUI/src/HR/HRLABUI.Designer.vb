Imports Gizmox.WebGUI.Forms
Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HRLABUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CerExtDesc0Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc1Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc2Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc3Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc4Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc5Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc6Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc7Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc8Label As Gizmox.WebGUI.Forms.Label
        Dim CerExtDesc9Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDesc1Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDesc2Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDesc3Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDesc4Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDesc5Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDate1Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDate2Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDate3Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDate4Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtDate5Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtValue1Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtValue2Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtValue3Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtValue4Label As Gizmox.WebGUI.Forms.Label
        Dim InsExtValue5Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue0Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue1Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue2Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue3Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue4Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue5Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue6Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue7Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue8Label As Gizmox.WebGUI.Forms.Label
        Dim CtrValue9Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc0Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc1Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc2Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc3Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc4Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc5Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc6Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc7Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc8Label As Gizmox.WebGUI.Forms.Label
        Dim CtrExtDesc9Label As Gizmox.WebGUI.Forms.Label
        Dim TshValue1Label As Gizmox.WebGUI.Forms.Label
        Dim TshValue2Label As Gizmox.WebGUI.Forms.Label
        Dim TshValue3Label As Gizmox.WebGUI.Forms.Label
        Dim TshValue4Label As Gizmox.WebGUI.Forms.Label
        Dim TshValue5Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue01Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue02Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue03Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue04Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue05Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue06Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue07Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue08Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue09Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue10Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue11Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue12Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue13Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue14Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue15Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue16Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue17Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue18Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue19Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue20Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue21Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue22Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue23Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue24Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue25Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue26Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue27Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue28Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue29Label As Gizmox.WebGUI.Forms.Label
        Dim EprValue30Label As Gizmox.WebGUI.Forms.Label
        Dim EprExtDate1Label As Gizmox.WebGUI.Forms.Label
        Dim RecruitmentAdminLabel As Gizmox.WebGUI.Forms.Label
        Dim RcrExtDesc1Label As Gizmox.WebGUI.Forms.Label
        Dim RcrExtDesc2Label As Gizmox.WebGUI.Forms.Label
        Dim RcrExtDesc3Label As Gizmox.WebGUI.Forms.Label
        Dim RcrExtDesc4Label As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel12 As Gizmox.WebGUI.Forms.Label
        Dim EprExtDesc1Label As Gizmox.WebGUI.Forms.Label
        Me.Navigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navCER = New Gizmox.WebGUI.Forms.TabPage()
        Me.CerExtDesc9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerExtDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navINS = New Gizmox.WebGUI.Forms.TabPage()
        Me.InsExtValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navELC = New Gizmox.WebGUI.Forms.TabPage()
        Me.CtrExtDesc9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrExtDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrValue0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navTSH = New Gizmox.WebGUI.Forms.TabPage()
        Me.TshValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TshValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TshValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TshValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TshValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navRecruitment = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.RecruitmentAdminKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RcrExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RcrExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RcrExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RcrExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navEPR = New Gizmox.WebGUI.Forms.TabPage()
        Me.EprExtDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue30KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue29KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue28KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue27KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue26KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue25KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue24KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue23KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue22KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue21KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue20KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue19KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue18KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue17KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue16KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue15KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue14KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue13KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue12KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue11KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue09KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue08KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue07KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue06KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue05KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue04KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue03KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue02KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprValue01KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HRLABBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.EprExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EprExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        CerExtDesc0Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc5Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc6Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc7Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc8Label = New Gizmox.WebGUI.Forms.Label()
        CerExtDesc9Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDesc5Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDate1Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDate2Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDate3Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDate4Label = New Gizmox.WebGUI.Forms.Label()
        InsExtDate5Label = New Gizmox.WebGUI.Forms.Label()
        InsExtValue1Label = New Gizmox.WebGUI.Forms.Label()
        InsExtValue2Label = New Gizmox.WebGUI.Forms.Label()
        InsExtValue3Label = New Gizmox.WebGUI.Forms.Label()
        InsExtValue4Label = New Gizmox.WebGUI.Forms.Label()
        InsExtValue5Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue0Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue1Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue2Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue3Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue4Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue5Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue6Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue7Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue8Label = New Gizmox.WebGUI.Forms.Label()
        CtrValue9Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc0Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc5Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc6Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc7Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc8Label = New Gizmox.WebGUI.Forms.Label()
        CtrExtDesc9Label = New Gizmox.WebGUI.Forms.Label()
        TshValue1Label = New Gizmox.WebGUI.Forms.Label()
        TshValue2Label = New Gizmox.WebGUI.Forms.Label()
        TshValue3Label = New Gizmox.WebGUI.Forms.Label()
        TshValue4Label = New Gizmox.WebGUI.Forms.Label()
        TshValue5Label = New Gizmox.WebGUI.Forms.Label()
        EprValue01Label = New Gizmox.WebGUI.Forms.Label()
        EprValue02Label = New Gizmox.WebGUI.Forms.Label()
        EprValue03Label = New Gizmox.WebGUI.Forms.Label()
        EprValue04Label = New Gizmox.WebGUI.Forms.Label()
        EprValue05Label = New Gizmox.WebGUI.Forms.Label()
        EprValue06Label = New Gizmox.WebGUI.Forms.Label()
        EprValue07Label = New Gizmox.WebGUI.Forms.Label()
        EprValue08Label = New Gizmox.WebGUI.Forms.Label()
        EprValue09Label = New Gizmox.WebGUI.Forms.Label()
        EprValue10Label = New Gizmox.WebGUI.Forms.Label()
        EprValue11Label = New Gizmox.WebGUI.Forms.Label()
        EprValue12Label = New Gizmox.WebGUI.Forms.Label()
        EprValue13Label = New Gizmox.WebGUI.Forms.Label()
        EprValue14Label = New Gizmox.WebGUI.Forms.Label()
        EprValue15Label = New Gizmox.WebGUI.Forms.Label()
        EprValue16Label = New Gizmox.WebGUI.Forms.Label()
        EprValue17Label = New Gizmox.WebGUI.Forms.Label()
        EprValue18Label = New Gizmox.WebGUI.Forms.Label()
        EprValue19Label = New Gizmox.WebGUI.Forms.Label()
        EprValue20Label = New Gizmox.WebGUI.Forms.Label()
        EprValue21Label = New Gizmox.WebGUI.Forms.Label()
        EprValue22Label = New Gizmox.WebGUI.Forms.Label()
        EprValue23Label = New Gizmox.WebGUI.Forms.Label()
        EprValue24Label = New Gizmox.WebGUI.Forms.Label()
        EprValue25Label = New Gizmox.WebGUI.Forms.Label()
        EprValue26Label = New Gizmox.WebGUI.Forms.Label()
        EprValue27Label = New Gizmox.WebGUI.Forms.Label()
        EprValue28Label = New Gizmox.WebGUI.Forms.Label()
        EprValue29Label = New Gizmox.WebGUI.Forms.Label()
        EprValue30Label = New Gizmox.WebGUI.Forms.Label()
        EprExtDate1Label = New Gizmox.WebGUI.Forms.Label()
        RecruitmentAdminLabel = New Gizmox.WebGUI.Forms.Label()
        RcrExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        RcrExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        RcrExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        RcrExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        EprExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.HRLABBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.Navigator)
        Me.WP.Size = New System.Drawing.Size(974, 545)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(976, 632)
        '
        'CerExtDesc0Label
        '
        CerExtDesc0Label.Location = New System.Drawing.Point(26, 29)
        CerExtDesc0Label.Name = "CerExtDesc0Label"
        CerExtDesc0Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc0Label.TabIndex = 0
        CerExtDesc0Label.Text = "Cer Ext Desc0:"
        '
        'CerExtDesc1Label
        '
        CerExtDesc1Label.Location = New System.Drawing.Point(26, 60)
        CerExtDesc1Label.Name = "CerExtDesc1Label"
        CerExtDesc1Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc1Label.TabIndex = 2
        CerExtDesc1Label.Text = "Cer Ext Desc1:"
        '
        'CerExtDesc2Label
        '
        CerExtDesc2Label.Location = New System.Drawing.Point(26, 91)
        CerExtDesc2Label.Name = "CerExtDesc2Label"
        CerExtDesc2Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc2Label.TabIndex = 4
        CerExtDesc2Label.Text = "Cer Ext Desc2:"
        '
        'CerExtDesc3Label
        '
        CerExtDesc3Label.Location = New System.Drawing.Point(26, 122)
        CerExtDesc3Label.Name = "CerExtDesc3Label"
        CerExtDesc3Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc3Label.TabIndex = 6
        CerExtDesc3Label.Text = "Cer Ext Desc3:"
        '
        'CerExtDesc4Label
        '
        CerExtDesc4Label.Location = New System.Drawing.Point(26, 153)
        CerExtDesc4Label.Name = "CerExtDesc4Label"
        CerExtDesc4Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc4Label.TabIndex = 8
        CerExtDesc4Label.Text = "Cer Ext Desc4:"
        '
        'CerExtDesc5Label
        '
        CerExtDesc5Label.Location = New System.Drawing.Point(26, 184)
        CerExtDesc5Label.Name = "CerExtDesc5Label"
        CerExtDesc5Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc5Label.TabIndex = 10
        CerExtDesc5Label.Text = "Cer Ext Desc5:"
        '
        'CerExtDesc6Label
        '
        CerExtDesc6Label.Location = New System.Drawing.Point(26, 215)
        CerExtDesc6Label.Name = "CerExtDesc6Label"
        CerExtDesc6Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc6Label.TabIndex = 12
        CerExtDesc6Label.Text = "Cer Ext Desc6:"
        '
        'CerExtDesc7Label
        '
        CerExtDesc7Label.Location = New System.Drawing.Point(26, 246)
        CerExtDesc7Label.Name = "CerExtDesc7Label"
        CerExtDesc7Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc7Label.TabIndex = 14
        CerExtDesc7Label.Text = "Cer Ext Desc7:"
        '
        'CerExtDesc8Label
        '
        CerExtDesc8Label.Location = New System.Drawing.Point(26, 277)
        CerExtDesc8Label.Name = "CerExtDesc8Label"
        CerExtDesc8Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc8Label.TabIndex = 16
        CerExtDesc8Label.Text = "Cer Ext Desc8:"
        '
        'CerExtDesc9Label
        '
        CerExtDesc9Label.Location = New System.Drawing.Point(26, 308)
        CerExtDesc9Label.Name = "CerExtDesc9Label"
        CerExtDesc9Label.Size = New System.Drawing.Size(80, 19)
        CerExtDesc9Label.TabIndex = 18
        CerExtDesc9Label.Text = "Cer Ext Desc9:"
        '
        'InsExtDesc1Label
        '
        InsExtDesc1Label.Location = New System.Drawing.Point(29, 15)
        InsExtDesc1Label.Name = "InsExtDesc1Label"
        InsExtDesc1Label.Size = New System.Drawing.Size(78, 19)
        InsExtDesc1Label.TabIndex = 0
        InsExtDesc1Label.Text = "Ins Ext Desc1:"
        '
        'InsExtDesc2Label
        '
        InsExtDesc2Label.Location = New System.Drawing.Point(29, 46)
        InsExtDesc2Label.Name = "InsExtDesc2Label"
        InsExtDesc2Label.Size = New System.Drawing.Size(78, 19)
        InsExtDesc2Label.TabIndex = 2
        InsExtDesc2Label.Text = "Ins Ext Desc2:"
        '
        'InsExtDesc3Label
        '
        InsExtDesc3Label.Location = New System.Drawing.Point(29, 77)
        InsExtDesc3Label.Name = "InsExtDesc3Label"
        InsExtDesc3Label.Size = New System.Drawing.Size(78, 19)
        InsExtDesc3Label.TabIndex = 4
        InsExtDesc3Label.Text = "Ins Ext Desc3:"
        '
        'InsExtDesc4Label
        '
        InsExtDesc4Label.Location = New System.Drawing.Point(29, 108)
        InsExtDesc4Label.Name = "InsExtDesc4Label"
        InsExtDesc4Label.Size = New System.Drawing.Size(78, 19)
        InsExtDesc4Label.TabIndex = 6
        InsExtDesc4Label.Text = "Ins Ext Desc4:"
        '
        'InsExtDesc5Label
        '
        InsExtDesc5Label.Location = New System.Drawing.Point(29, 139)
        InsExtDesc5Label.Name = "InsExtDesc5Label"
        InsExtDesc5Label.Size = New System.Drawing.Size(78, 19)
        InsExtDesc5Label.TabIndex = 8
        InsExtDesc5Label.Text = "Ins Ext Desc5:"
        '
        'InsExtDate1Label
        '
        InsExtDate1Label.Location = New System.Drawing.Point(31, 187)
        InsExtDate1Label.Name = "InsExtDate1Label"
        InsExtDate1Label.Size = New System.Drawing.Size(77, 19)
        InsExtDate1Label.TabIndex = 10
        InsExtDate1Label.Text = "Ins Ext Date1:"
        '
        'InsExtDate2Label
        '
        InsExtDate2Label.Location = New System.Drawing.Point(31, 218)
        InsExtDate2Label.Name = "InsExtDate2Label"
        InsExtDate2Label.Size = New System.Drawing.Size(77, 19)
        InsExtDate2Label.TabIndex = 12
        InsExtDate2Label.Text = "Ins Ext Date2:"
        '
        'InsExtDate3Label
        '
        InsExtDate3Label.Location = New System.Drawing.Point(31, 249)
        InsExtDate3Label.Name = "InsExtDate3Label"
        InsExtDate3Label.Size = New System.Drawing.Size(77, 19)
        InsExtDate3Label.TabIndex = 14
        InsExtDate3Label.Text = "Ins Ext Date3:"
        '
        'InsExtDate4Label
        '
        InsExtDate4Label.Location = New System.Drawing.Point(31, 280)
        InsExtDate4Label.Name = "InsExtDate4Label"
        InsExtDate4Label.Size = New System.Drawing.Size(77, 19)
        InsExtDate4Label.TabIndex = 16
        InsExtDate4Label.Text = "Ins Ext Date4:"
        '
        'InsExtDate5Label
        '
        InsExtDate5Label.Location = New System.Drawing.Point(31, 311)
        InsExtDate5Label.Name = "InsExtDate5Label"
        InsExtDate5Label.Size = New System.Drawing.Size(77, 19)
        InsExtDate5Label.TabIndex = 18
        InsExtDate5Label.Text = "Ins Ext Date5:"
        '
        'InsExtValue1Label
        '
        InsExtValue1Label.Location = New System.Drawing.Point(25, 360)
        InsExtValue1Label.Name = "InsExtValue1Label"
        InsExtValue1Label.Size = New System.Drawing.Size(82, 19)
        InsExtValue1Label.TabIndex = 20
        InsExtValue1Label.Text = "Ins Ext Value1:"
        '
        'InsExtValue2Label
        '
        InsExtValue2Label.Location = New System.Drawing.Point(25, 391)
        InsExtValue2Label.Name = "InsExtValue2Label"
        InsExtValue2Label.Size = New System.Drawing.Size(82, 19)
        InsExtValue2Label.TabIndex = 22
        InsExtValue2Label.Text = "Ins Ext Value2:"
        '
        'InsExtValue3Label
        '
        InsExtValue3Label.Location = New System.Drawing.Point(25, 422)
        InsExtValue3Label.Name = "InsExtValue3Label"
        InsExtValue3Label.Size = New System.Drawing.Size(82, 19)
        InsExtValue3Label.TabIndex = 24
        InsExtValue3Label.Text = "Ins Ext Value3:"
        '
        'InsExtValue4Label
        '
        InsExtValue4Label.Location = New System.Drawing.Point(25, 453)
        InsExtValue4Label.Name = "InsExtValue4Label"
        InsExtValue4Label.Size = New System.Drawing.Size(82, 19)
        InsExtValue4Label.TabIndex = 26
        InsExtValue4Label.Text = "Ins Ext Value4:"
        '
        'InsExtValue5Label
        '
        InsExtValue5Label.Location = New System.Drawing.Point(25, 484)
        InsExtValue5Label.Name = "InsExtValue5Label"
        InsExtValue5Label.Size = New System.Drawing.Size(82, 19)
        InsExtValue5Label.TabIndex = 28
        InsExtValue5Label.Text = "Ins Ext Value5:"
        '
        'CtrValue0Label
        '
        CtrValue0Label.Location = New System.Drawing.Point(35, 59)
        CtrValue0Label.Name = "CtrValue0Label"
        CtrValue0Label.Size = New System.Drawing.Size(65, 19)
        CtrValue0Label.TabIndex = 0
        CtrValue0Label.Text = "Ctr Value0:"
        '
        'CtrValue1Label
        '
        CtrValue1Label.Location = New System.Drawing.Point(35, 90)
        CtrValue1Label.Name = "CtrValue1Label"
        CtrValue1Label.Size = New System.Drawing.Size(65, 19)
        CtrValue1Label.TabIndex = 2
        CtrValue1Label.Text = "Ctr Value1:"
        '
        'CtrValue2Label
        '
        CtrValue2Label.Location = New System.Drawing.Point(35, 121)
        CtrValue2Label.Name = "CtrValue2Label"
        CtrValue2Label.Size = New System.Drawing.Size(65, 19)
        CtrValue2Label.TabIndex = 4
        CtrValue2Label.Text = "Ctr Value2:"
        '
        'CtrValue3Label
        '
        CtrValue3Label.Location = New System.Drawing.Point(35, 152)
        CtrValue3Label.Name = "CtrValue3Label"
        CtrValue3Label.Size = New System.Drawing.Size(65, 19)
        CtrValue3Label.TabIndex = 6
        CtrValue3Label.Text = "Ctr Value3:"
        '
        'CtrValue4Label
        '
        CtrValue4Label.Location = New System.Drawing.Point(35, 183)
        CtrValue4Label.Name = "CtrValue4Label"
        CtrValue4Label.Size = New System.Drawing.Size(65, 19)
        CtrValue4Label.TabIndex = 8
        CtrValue4Label.Text = "Ctr Value4:"
        '
        'CtrValue5Label
        '
        CtrValue5Label.Location = New System.Drawing.Point(35, 214)
        CtrValue5Label.Name = "CtrValue5Label"
        CtrValue5Label.Size = New System.Drawing.Size(65, 19)
        CtrValue5Label.TabIndex = 10
        CtrValue5Label.Text = "Ctr Value5:"
        '
        'CtrValue6Label
        '
        CtrValue6Label.Location = New System.Drawing.Point(35, 245)
        CtrValue6Label.Name = "CtrValue6Label"
        CtrValue6Label.Size = New System.Drawing.Size(65, 19)
        CtrValue6Label.TabIndex = 12
        CtrValue6Label.Text = "Ctr Value6:"
        '
        'CtrValue7Label
        '
        CtrValue7Label.Location = New System.Drawing.Point(35, 276)
        CtrValue7Label.Name = "CtrValue7Label"
        CtrValue7Label.Size = New System.Drawing.Size(65, 19)
        CtrValue7Label.TabIndex = 14
        CtrValue7Label.Text = "Ctr Value7:"
        '
        'CtrValue8Label
        '
        CtrValue8Label.Location = New System.Drawing.Point(35, 307)
        CtrValue8Label.Name = "CtrValue8Label"
        CtrValue8Label.Size = New System.Drawing.Size(65, 19)
        CtrValue8Label.TabIndex = 16
        CtrValue8Label.Text = "Ctr Value8:"
        '
        'CtrValue9Label
        '
        CtrValue9Label.Location = New System.Drawing.Point(35, 338)
        CtrValue9Label.Name = "CtrValue9Label"
        CtrValue9Label.Size = New System.Drawing.Size(65, 19)
        CtrValue9Label.TabIndex = 18
        CtrValue9Label.Text = "Ctr Value9:"
        '
        'CtrExtDesc0Label
        '
        CtrExtDesc0Label.Location = New System.Drawing.Point(473, 59)
        CtrExtDesc0Label.Name = "CtrExtDesc0Label"
        CtrExtDesc0Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc0Label.TabIndex = 20
        CtrExtDesc0Label.Text = "Ctr Ext Desc0:"
        '
        'CtrExtDesc1Label
        '
        CtrExtDesc1Label.Location = New System.Drawing.Point(473, 90)
        CtrExtDesc1Label.Name = "CtrExtDesc1Label"
        CtrExtDesc1Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc1Label.TabIndex = 22
        CtrExtDesc1Label.Text = "Ctr Ext Desc1:"
        '
        'CtrExtDesc2Label
        '
        CtrExtDesc2Label.Location = New System.Drawing.Point(473, 121)
        CtrExtDesc2Label.Name = "CtrExtDesc2Label"
        CtrExtDesc2Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc2Label.TabIndex = 24
        CtrExtDesc2Label.Text = "Ctr Ext Desc2:"
        '
        'CtrExtDesc3Label
        '
        CtrExtDesc3Label.Location = New System.Drawing.Point(473, 152)
        CtrExtDesc3Label.Name = "CtrExtDesc3Label"
        CtrExtDesc3Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc3Label.TabIndex = 26
        CtrExtDesc3Label.Text = "Ctr Ext Desc3:"
        '
        'CtrExtDesc4Label
        '
        CtrExtDesc4Label.Location = New System.Drawing.Point(473, 183)
        CtrExtDesc4Label.Name = "CtrExtDesc4Label"
        CtrExtDesc4Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc4Label.TabIndex = 28
        CtrExtDesc4Label.Text = "Ctr Ext Desc4:"
        '
        'CtrExtDesc5Label
        '
        CtrExtDesc5Label.Location = New System.Drawing.Point(473, 214)
        CtrExtDesc5Label.Name = "CtrExtDesc5Label"
        CtrExtDesc5Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc5Label.TabIndex = 30
        CtrExtDesc5Label.Text = "Ctr Ext Desc5:"
        '
        'CtrExtDesc6Label
        '
        CtrExtDesc6Label.Location = New System.Drawing.Point(473, 245)
        CtrExtDesc6Label.Name = "CtrExtDesc6Label"
        CtrExtDesc6Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc6Label.TabIndex = 32
        CtrExtDesc6Label.Text = "Ctr Ext Desc6:"
        '
        'CtrExtDesc7Label
        '
        CtrExtDesc7Label.Location = New System.Drawing.Point(473, 276)
        CtrExtDesc7Label.Name = "CtrExtDesc7Label"
        CtrExtDesc7Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc7Label.TabIndex = 34
        CtrExtDesc7Label.Text = "Ctr Ext Desc7:"
        '
        'CtrExtDesc8Label
        '
        CtrExtDesc8Label.Location = New System.Drawing.Point(473, 307)
        CtrExtDesc8Label.Name = "CtrExtDesc8Label"
        CtrExtDesc8Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc8Label.TabIndex = 36
        CtrExtDesc8Label.Text = "Ctr Ext Desc8:"
        '
        'CtrExtDesc9Label
        '
        CtrExtDesc9Label.Location = New System.Drawing.Point(473, 338)
        CtrExtDesc9Label.Name = "CtrExtDesc9Label"
        CtrExtDesc9Label.Size = New System.Drawing.Size(78, 19)
        CtrExtDesc9Label.TabIndex = 38
        CtrExtDesc9Label.Text = "Ctr Ext Desc9:"
        '
        'TshValue1Label
        '
        TshValue1Label.Location = New System.Drawing.Point(69, 65)
        TshValue1Label.Name = "TshValue1Label"
        TshValue1Label.Size = New System.Drawing.Size(67, 19)
        TshValue1Label.TabIndex = 0
        TshValue1Label.Text = "Tsh Value1:"
        '
        'TshValue2Label
        '
        TshValue2Label.Location = New System.Drawing.Point(69, 96)
        TshValue2Label.Name = "TshValue2Label"
        TshValue2Label.Size = New System.Drawing.Size(67, 19)
        TshValue2Label.TabIndex = 2
        TshValue2Label.Text = "Tsh Value2:"
        '
        'TshValue3Label
        '
        TshValue3Label.Location = New System.Drawing.Point(69, 127)
        TshValue3Label.Name = "TshValue3Label"
        TshValue3Label.Size = New System.Drawing.Size(67, 19)
        TshValue3Label.TabIndex = 4
        TshValue3Label.Text = "Tsh Value3:"
        '
        'TshValue4Label
        '
        TshValue4Label.Location = New System.Drawing.Point(69, 158)
        TshValue4Label.Name = "TshValue4Label"
        TshValue4Label.Size = New System.Drawing.Size(67, 19)
        TshValue4Label.TabIndex = 6
        TshValue4Label.Text = "Tsh Value4:"
        '
        'TshValue5Label
        '
        TshValue5Label.Location = New System.Drawing.Point(69, 189)
        TshValue5Label.Name = "TshValue5Label"
        TshValue5Label.Size = New System.Drawing.Size(67, 19)
        TshValue5Label.TabIndex = 8
        TshValue5Label.Text = "Tsh Value5:"
        '
        'EprValue01Label
        '
        EprValue01Label.Location = New System.Drawing.Point(23, 38)
        EprValue01Label.Name = "EprValue01Label"
        EprValue01Label.Size = New System.Drawing.Size(72, 19)
        EprValue01Label.TabIndex = 0
        EprValue01Label.Text = "Epr Value01:"
        '
        'EprValue02Label
        '
        EprValue02Label.Location = New System.Drawing.Point(23, 69)
        EprValue02Label.Name = "EprValue02Label"
        EprValue02Label.Size = New System.Drawing.Size(72, 19)
        EprValue02Label.TabIndex = 2
        EprValue02Label.Text = "Epr Value02:"
        '
        'EprValue03Label
        '
        EprValue03Label.Location = New System.Drawing.Point(23, 100)
        EprValue03Label.Name = "EprValue03Label"
        EprValue03Label.Size = New System.Drawing.Size(72, 19)
        EprValue03Label.TabIndex = 4
        EprValue03Label.Text = "Epr Value03:"
        '
        'EprValue04Label
        '
        EprValue04Label.Location = New System.Drawing.Point(23, 131)
        EprValue04Label.Name = "EprValue04Label"
        EprValue04Label.Size = New System.Drawing.Size(72, 19)
        EprValue04Label.TabIndex = 6
        EprValue04Label.Text = "Epr Value04:"
        '
        'EprValue05Label
        '
        EprValue05Label.Location = New System.Drawing.Point(23, 162)
        EprValue05Label.Name = "EprValue05Label"
        EprValue05Label.Size = New System.Drawing.Size(72, 19)
        EprValue05Label.TabIndex = 8
        EprValue05Label.Text = "Epr Value05:"
        '
        'EprValue06Label
        '
        EprValue06Label.Location = New System.Drawing.Point(23, 193)
        EprValue06Label.Name = "EprValue06Label"
        EprValue06Label.Size = New System.Drawing.Size(72, 19)
        EprValue06Label.TabIndex = 10
        EprValue06Label.Text = "Epr Value06:"
        '
        'EprValue07Label
        '
        EprValue07Label.Location = New System.Drawing.Point(23, 224)
        EprValue07Label.Name = "EprValue07Label"
        EprValue07Label.Size = New System.Drawing.Size(72, 19)
        EprValue07Label.TabIndex = 12
        EprValue07Label.Text = "Epr Value07:"
        '
        'EprValue08Label
        '
        EprValue08Label.Location = New System.Drawing.Point(23, 255)
        EprValue08Label.Name = "EprValue08Label"
        EprValue08Label.Size = New System.Drawing.Size(72, 19)
        EprValue08Label.TabIndex = 14
        EprValue08Label.Text = "Epr Value08:"
        '
        'EprValue09Label
        '
        EprValue09Label.Location = New System.Drawing.Point(23, 286)
        EprValue09Label.Name = "EprValue09Label"
        EprValue09Label.Size = New System.Drawing.Size(72, 19)
        EprValue09Label.TabIndex = 16
        EprValue09Label.Text = "Epr Value09:"
        '
        'EprValue10Label
        '
        EprValue10Label.Location = New System.Drawing.Point(23, 317)
        EprValue10Label.Name = "EprValue10Label"
        EprValue10Label.Size = New System.Drawing.Size(72, 19)
        EprValue10Label.TabIndex = 18
        EprValue10Label.Text = "Epr Value10:"
        '
        'EprValue11Label
        '
        EprValue11Label.Location = New System.Drawing.Point(23, 348)
        EprValue11Label.Name = "EprValue11Label"
        EprValue11Label.Size = New System.Drawing.Size(72, 19)
        EprValue11Label.TabIndex = 20
        EprValue11Label.Text = "Epr Value11:"
        '
        'EprValue12Label
        '
        EprValue12Label.Location = New System.Drawing.Point(23, 379)
        EprValue12Label.Name = "EprValue12Label"
        EprValue12Label.Size = New System.Drawing.Size(72, 19)
        EprValue12Label.TabIndex = 22
        EprValue12Label.Text = "Epr Value12:"
        '
        'EprValue13Label
        '
        EprValue13Label.Location = New System.Drawing.Point(23, 410)
        EprValue13Label.Name = "EprValue13Label"
        EprValue13Label.Size = New System.Drawing.Size(72, 19)
        EprValue13Label.TabIndex = 24
        EprValue13Label.Text = "Epr Value13:"
        '
        'EprValue14Label
        '
        EprValue14Label.Location = New System.Drawing.Point(23, 441)
        EprValue14Label.Name = "EprValue14Label"
        EprValue14Label.Size = New System.Drawing.Size(72, 19)
        EprValue14Label.TabIndex = 26
        EprValue14Label.Text = "Epr Value14:"
        '
        'EprValue15Label
        '
        EprValue15Label.Location = New System.Drawing.Point(23, 472)
        EprValue15Label.Name = "EprValue15Label"
        EprValue15Label.Size = New System.Drawing.Size(72, 19)
        EprValue15Label.TabIndex = 28
        EprValue15Label.Text = "Epr Value15:"
        '
        'EprValue16Label
        '
        EprValue16Label.Location = New System.Drawing.Point(349, 38)
        EprValue16Label.Name = "EprValue16Label"
        EprValue16Label.Size = New System.Drawing.Size(72, 19)
        EprValue16Label.TabIndex = 30
        EprValue16Label.Text = "Epr Value16:"
        '
        'EprValue17Label
        '
        EprValue17Label.Location = New System.Drawing.Point(349, 69)
        EprValue17Label.Name = "EprValue17Label"
        EprValue17Label.Size = New System.Drawing.Size(72, 19)
        EprValue17Label.TabIndex = 32
        EprValue17Label.Text = "Epr Value17:"
        '
        'EprValue18Label
        '
        EprValue18Label.Location = New System.Drawing.Point(349, 100)
        EprValue18Label.Name = "EprValue18Label"
        EprValue18Label.Size = New System.Drawing.Size(72, 19)
        EprValue18Label.TabIndex = 34
        EprValue18Label.Text = "Epr Value18:"
        '
        'EprValue19Label
        '
        EprValue19Label.Location = New System.Drawing.Point(349, 131)
        EprValue19Label.Name = "EprValue19Label"
        EprValue19Label.Size = New System.Drawing.Size(72, 19)
        EprValue19Label.TabIndex = 36
        EprValue19Label.Text = "Epr Value19:"
        '
        'EprValue20Label
        '
        EprValue20Label.Location = New System.Drawing.Point(349, 162)
        EprValue20Label.Name = "EprValue20Label"
        EprValue20Label.Size = New System.Drawing.Size(72, 19)
        EprValue20Label.TabIndex = 38
        EprValue20Label.Text = "Epr Value20:"
        '
        'EprValue21Label
        '
        EprValue21Label.Location = New System.Drawing.Point(349, 193)
        EprValue21Label.Name = "EprValue21Label"
        EprValue21Label.Size = New System.Drawing.Size(72, 19)
        EprValue21Label.TabIndex = 40
        EprValue21Label.Text = "Epr Value21:"
        '
        'EprValue22Label
        '
        EprValue22Label.Location = New System.Drawing.Point(349, 224)
        EprValue22Label.Name = "EprValue22Label"
        EprValue22Label.Size = New System.Drawing.Size(72, 19)
        EprValue22Label.TabIndex = 42
        EprValue22Label.Text = "Epr Value22:"
        '
        'EprValue23Label
        '
        EprValue23Label.Location = New System.Drawing.Point(349, 255)
        EprValue23Label.Name = "EprValue23Label"
        EprValue23Label.Size = New System.Drawing.Size(72, 19)
        EprValue23Label.TabIndex = 44
        EprValue23Label.Text = "Epr Value23:"
        '
        'EprValue24Label
        '
        EprValue24Label.Location = New System.Drawing.Point(349, 286)
        EprValue24Label.Name = "EprValue24Label"
        EprValue24Label.Size = New System.Drawing.Size(72, 19)
        EprValue24Label.TabIndex = 46
        EprValue24Label.Text = "Epr Value24:"
        '
        'EprValue25Label
        '
        EprValue25Label.Location = New System.Drawing.Point(349, 317)
        EprValue25Label.Name = "EprValue25Label"
        EprValue25Label.Size = New System.Drawing.Size(72, 19)
        EprValue25Label.TabIndex = 48
        EprValue25Label.Text = "Epr Value25:"
        '
        'EprValue26Label
        '
        EprValue26Label.Location = New System.Drawing.Point(349, 348)
        EprValue26Label.Name = "EprValue26Label"
        EprValue26Label.Size = New System.Drawing.Size(72, 19)
        EprValue26Label.TabIndex = 50
        EprValue26Label.Text = "Epr Value26:"
        '
        'EprValue27Label
        '
        EprValue27Label.Location = New System.Drawing.Point(349, 379)
        EprValue27Label.Name = "EprValue27Label"
        EprValue27Label.Size = New System.Drawing.Size(72, 19)
        EprValue27Label.TabIndex = 52
        EprValue27Label.Text = "Epr Value27:"
        '
        'EprValue28Label
        '
        EprValue28Label.Location = New System.Drawing.Point(349, 410)
        EprValue28Label.Name = "EprValue28Label"
        EprValue28Label.Size = New System.Drawing.Size(72, 19)
        EprValue28Label.TabIndex = 54
        EprValue28Label.Text = "Epr Value28:"
        '
        'EprValue29Label
        '
        EprValue29Label.Location = New System.Drawing.Point(349, 441)
        EprValue29Label.Name = "EprValue29Label"
        EprValue29Label.Size = New System.Drawing.Size(72, 19)
        EprValue29Label.TabIndex = 56
        EprValue29Label.Text = "Epr Value29:"
        '
        'EprValue30Label
        '
        EprValue30Label.Location = New System.Drawing.Point(349, 472)
        EprValue30Label.Name = "EprValue30Label"
        EprValue30Label.Size = New System.Drawing.Size(72, 19)
        EprValue30Label.TabIndex = 58
        EprValue30Label.Text = "Epr Value30:"
        '
        'EprExtDate1Label
        '
        EprExtDate1Label.Location = New System.Drawing.Point(694, 38)
        EprExtDate1Label.Name = "EprExtDate1Label"
        EprExtDate1Label.Size = New System.Drawing.Size(80, 19)
        EprExtDate1Label.TabIndex = 60
        EprExtDate1Label.Text = "Epr Ext Date1:"
        '
        'RecruitmentAdminLabel
        '
        RecruitmentAdminLabel.Location = New System.Drawing.Point(26, 54)
        RecruitmentAdminLabel.Name = "RecruitmentAdminLabel"
        RecruitmentAdminLabel.Size = New System.Drawing.Size(109, 19)
        RecruitmentAdminLabel.TabIndex = 0
        RecruitmentAdminLabel.Text = "Recruitment Admin:"
        '
        'RcrExtDesc1Label
        '
        RcrExtDesc1Label.Location = New System.Drawing.Point(26, 111)
        RcrExtDesc1Label.Name = "RcrExtDesc1Label"
        RcrExtDesc1Label.Size = New System.Drawing.Size(80, 19)
        RcrExtDesc1Label.TabIndex = 2
        RcrExtDesc1Label.Text = "Rcr Ext Desc1:"
        '
        'RcrExtDesc2Label
        '
        RcrExtDesc2Label.Location = New System.Drawing.Point(26, 139)
        RcrExtDesc2Label.Name = "RcrExtDesc2Label"
        RcrExtDesc2Label.Size = New System.Drawing.Size(80, 19)
        RcrExtDesc2Label.TabIndex = 4
        RcrExtDesc2Label.Text = "Rcr Ext Desc2:"
        '
        'RcrExtDesc3Label
        '
        RcrExtDesc3Label.Location = New System.Drawing.Point(26, 167)
        RcrExtDesc3Label.Name = "RcrExtDesc3Label"
        RcrExtDesc3Label.Size = New System.Drawing.Size(80, 19)
        RcrExtDesc3Label.TabIndex = 6
        RcrExtDesc3Label.Text = "Rcr Ext Desc3:"
        '
        'RcrExtDesc4Label
        '
        RcrExtDesc4Label.Location = New System.Drawing.Point(26, 195)
        RcrExtDesc4Label.Name = "RcrExtDesc4Label"
        RcrExtDesc4Label.Size = New System.Drawing.Size(80, 19)
        RcrExtDesc4Label.TabIndex = 8
        RcrExtDesc4Label.Text = "Rcr Ext Desc4:"
        '
        'KryptonLabel12
        '
        KryptonLabel12.Location = New System.Drawing.Point(441, 56)
        KryptonLabel12.Name = "KryptonLabel12"
        KryptonLabel12.Size = New System.Drawing.Size(18, 19)
        KryptonLabel12.TabIndex = 166
        KryptonLabel12.Text = "..."
        '
        'Navigator
        '
        Me.Navigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Navigator.Location = New System.Drawing.Point(0, 0)
        Me.Navigator.Name = "Navigator"
        Me.Navigator.TabPages.Add(Me.navCER)
        Me.Navigator.TabPages.Add(Me.navINS)
        Me.Navigator.TabPages.Add(Me.navELC)
        Me.Navigator.TabPages.Add(Me.navTSH)
        Me.Navigator.TabPages.Add(Me.navRecruitment)
        Me.Navigator.TabPages.Add(Me.navEPR)
        Me.Navigator.SelectedIndex = 5
        Me.Navigator.Size = New System.Drawing.Size(974, 545)
        '
        'navCER
        '
        Me.navCER.Controls.Add(CerExtDesc9Label)
        Me.navCER.Controls.Add(Me.CerExtDesc9KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc8Label)
        Me.navCER.Controls.Add(Me.CerExtDesc8KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc7Label)
        Me.navCER.Controls.Add(Me.CerExtDesc7KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc6Label)
        Me.navCER.Controls.Add(Me.CerExtDesc6KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc5Label)
        Me.navCER.Controls.Add(Me.CerExtDesc5KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc4Label)
        Me.navCER.Controls.Add(Me.CerExtDesc4KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc3Label)
        Me.navCER.Controls.Add(Me.CerExtDesc3KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc2Label)
        Me.navCER.Controls.Add(Me.CerExtDesc2KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc1Label)
        Me.navCER.Controls.Add(Me.CerExtDesc1KryptonTextBox)
        Me.navCER.Controls.Add(CerExtDesc0Label)
        Me.navCER.Controls.Add(Me.CerExtDesc0KryptonTextBox)
        Me.navCER.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCER.Name = "navCER"
        Me.navCER.Size = New System.Drawing.Size(972, 514)
        Me.navCER.Text = "Certificate"
        '
        'CerExtDesc9KryptonTextBox
        '
        Me.CerExtDesc9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc9", True))
        Me.CerExtDesc9KryptonTextBox.Location = New System.Drawing.Point(219, 308)
        Me.CerExtDesc9KryptonTextBox.MaxLength = 30
        Me.CerExtDesc9KryptonTextBox.Name = "CerExtDesc9KryptonTextBox"
        Me.CerExtDesc9KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc9KryptonTextBox.TabIndex = 19
        '
        'CerExtDesc8KryptonTextBox
        '
        Me.CerExtDesc8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc8", True))
        Me.CerExtDesc8KryptonTextBox.Location = New System.Drawing.Point(219, 277)
        Me.CerExtDesc8KryptonTextBox.MaxLength = 30
        Me.CerExtDesc8KryptonTextBox.Name = "CerExtDesc8KryptonTextBox"
        Me.CerExtDesc8KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc8KryptonTextBox.TabIndex = 17
        '
        'CerExtDesc7KryptonTextBox
        '
        Me.CerExtDesc7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc7", True))
        Me.CerExtDesc7KryptonTextBox.Location = New System.Drawing.Point(219, 246)
        Me.CerExtDesc7KryptonTextBox.MaxLength = 30
        Me.CerExtDesc7KryptonTextBox.Name = "CerExtDesc7KryptonTextBox"
        Me.CerExtDesc7KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc7KryptonTextBox.TabIndex = 15
        '
        'CerExtDesc6KryptonTextBox
        '
        Me.CerExtDesc6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc6", True))
        Me.CerExtDesc6KryptonTextBox.Location = New System.Drawing.Point(219, 215)
        Me.CerExtDesc6KryptonTextBox.MaxLength = 30
        Me.CerExtDesc6KryptonTextBox.Name = "CerExtDesc6KryptonTextBox"
        Me.CerExtDesc6KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc6KryptonTextBox.TabIndex = 13
        '
        'CerExtDesc5KryptonTextBox
        '
        Me.CerExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc5", True))
        Me.CerExtDesc5KryptonTextBox.Location = New System.Drawing.Point(219, 184)
        Me.CerExtDesc5KryptonTextBox.MaxLength = 30
        Me.CerExtDesc5KryptonTextBox.Name = "CerExtDesc5KryptonTextBox"
        Me.CerExtDesc5KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc5KryptonTextBox.TabIndex = 11
        '
        'CerExtDesc4KryptonTextBox
        '
        Me.CerExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc4", True))
        Me.CerExtDesc4KryptonTextBox.Location = New System.Drawing.Point(219, 153)
        Me.CerExtDesc4KryptonTextBox.MaxLength = 30
        Me.CerExtDesc4KryptonTextBox.Name = "CerExtDesc4KryptonTextBox"
        Me.CerExtDesc4KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc4KryptonTextBox.TabIndex = 9
        '
        'CerExtDesc3KryptonTextBox
        '
        Me.CerExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc3", True))
        Me.CerExtDesc3KryptonTextBox.Location = New System.Drawing.Point(219, 122)
        Me.CerExtDesc3KryptonTextBox.MaxLength = 30
        Me.CerExtDesc3KryptonTextBox.Name = "CerExtDesc3KryptonTextBox"
        Me.CerExtDesc3KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc3KryptonTextBox.TabIndex = 7
        '
        'CerExtDesc2KryptonTextBox
        '
        Me.CerExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc2", True))
        Me.CerExtDesc2KryptonTextBox.Location = New System.Drawing.Point(219, 91)
        Me.CerExtDesc2KryptonTextBox.MaxLength = 30
        Me.CerExtDesc2KryptonTextBox.Name = "CerExtDesc2KryptonTextBox"
        Me.CerExtDesc2KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc2KryptonTextBox.TabIndex = 5
        '
        'CerExtDesc1KryptonTextBox
        '
        Me.CerExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc1", True))
        Me.CerExtDesc1KryptonTextBox.Location = New System.Drawing.Point(219, 60)
        Me.CerExtDesc1KryptonTextBox.MaxLength = 30
        Me.CerExtDesc1KryptonTextBox.Name = "CerExtDesc1KryptonTextBox"
        Me.CerExtDesc1KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc1KryptonTextBox.TabIndex = 3
        '
        'CerExtDesc0KryptonTextBox
        '
        Me.CerExtDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CerExtDesc0", True))
        Me.CerExtDesc0KryptonTextBox.Location = New System.Drawing.Point(219, 29)
        Me.CerExtDesc0KryptonTextBox.MaxLength = 30
        Me.CerExtDesc0KryptonTextBox.Name = "CerExtDesc0KryptonTextBox"
        Me.CerExtDesc0KryptonTextBox.Size = New System.Drawing.Size(296, 22)
        Me.CerExtDesc0KryptonTextBox.TabIndex = 1
        '
        'navINS
        '
        Me.navINS.Controls.Add(InsExtValue5Label)
        Me.navINS.Controls.Add(Me.InsExtValue5KryptonTextBox)
        Me.navINS.Controls.Add(InsExtValue4Label)
        Me.navINS.Controls.Add(Me.InsExtValue4KryptonTextBox)
        Me.navINS.Controls.Add(InsExtValue3Label)
        Me.navINS.Controls.Add(Me.InsExtValue3KryptonTextBox)
        Me.navINS.Controls.Add(InsExtValue2Label)
        Me.navINS.Controls.Add(Me.InsExtValue2KryptonTextBox)
        Me.navINS.Controls.Add(InsExtValue1Label)
        Me.navINS.Controls.Add(Me.InsExtValue1KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDate5Label)
        Me.navINS.Controls.Add(Me.InsExtDate5KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDate4Label)
        Me.navINS.Controls.Add(Me.InsExtDate4KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDate3Label)
        Me.navINS.Controls.Add(Me.InsExtDate3KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDate2Label)
        Me.navINS.Controls.Add(Me.InsExtDate2KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDate1Label)
        Me.navINS.Controls.Add(Me.InsExtDate1KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDesc5Label)
        Me.navINS.Controls.Add(Me.InsExtDesc5KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDesc4Label)
        Me.navINS.Controls.Add(Me.InsExtDesc4KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDesc3Label)
        Me.navINS.Controls.Add(Me.InsExtDesc3KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDesc2Label)
        Me.navINS.Controls.Add(Me.InsExtDesc2KryptonTextBox)
        Me.navINS.Controls.Add(InsExtDesc1Label)
        Me.navINS.Controls.Add(Me.InsExtDesc1KryptonTextBox)
        Me.navINS.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navINS.Name = "navINS"
        Me.navINS.Size = New System.Drawing.Size(972, 514)
        Me.navINS.Text = "Insurance"
        '
        'InsExtValue5KryptonTextBox
        '
        Me.InsExtValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtValue5", True))
        Me.InsExtValue5KryptonTextBox.Location = New System.Drawing.Point(236, 484)
        Me.InsExtValue5KryptonTextBox.MaxLength = 30
        Me.InsExtValue5KryptonTextBox.Name = "InsExtValue5KryptonTextBox"
        Me.InsExtValue5KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtValue5KryptonTextBox.TabIndex = 29
        '
        'InsExtValue4KryptonTextBox
        '
        Me.InsExtValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtValue4", True))
        Me.InsExtValue4KryptonTextBox.Location = New System.Drawing.Point(236, 453)
        Me.InsExtValue4KryptonTextBox.MaxLength = 30
        Me.InsExtValue4KryptonTextBox.Name = "InsExtValue4KryptonTextBox"
        Me.InsExtValue4KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtValue4KryptonTextBox.TabIndex = 27
        '
        'InsExtValue3KryptonTextBox
        '
        Me.InsExtValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtValue3", True))
        Me.InsExtValue3KryptonTextBox.Location = New System.Drawing.Point(236, 422)
        Me.InsExtValue3KryptonTextBox.MaxLength = 30
        Me.InsExtValue3KryptonTextBox.Name = "InsExtValue3KryptonTextBox"
        Me.InsExtValue3KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtValue3KryptonTextBox.TabIndex = 25
        '
        'InsExtValue2KryptonTextBox
        '
        Me.InsExtValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtValue2", True))
        Me.InsExtValue2KryptonTextBox.Location = New System.Drawing.Point(236, 391)
        Me.InsExtValue2KryptonTextBox.MaxLength = 30
        Me.InsExtValue2KryptonTextBox.Name = "InsExtValue2KryptonTextBox"
        Me.InsExtValue2KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtValue2KryptonTextBox.TabIndex = 23
        '
        'InsExtValue1KryptonTextBox
        '
        Me.InsExtValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtValue1", True))
        Me.InsExtValue1KryptonTextBox.Location = New System.Drawing.Point(236, 360)
        Me.InsExtValue1KryptonTextBox.MaxLength = 30
        Me.InsExtValue1KryptonTextBox.Name = "InsExtValue1KryptonTextBox"
        Me.InsExtValue1KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtValue1KryptonTextBox.TabIndex = 21
        '
        'InsExtDate5KryptonTextBox
        '
        Me.InsExtDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDate5", True))
        Me.InsExtDate5KryptonTextBox.Location = New System.Drawing.Point(236, 311)
        Me.InsExtDate5KryptonTextBox.MaxLength = 30
        Me.InsExtDate5KryptonTextBox.Name = "InsExtDate5KryptonTextBox"
        Me.InsExtDate5KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDate5KryptonTextBox.TabIndex = 19
        '
        'InsExtDate4KryptonTextBox
        '
        Me.InsExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDate4", True))
        Me.InsExtDate4KryptonTextBox.Location = New System.Drawing.Point(236, 280)
        Me.InsExtDate4KryptonTextBox.MaxLength = 30
        Me.InsExtDate4KryptonTextBox.Name = "InsExtDate4KryptonTextBox"
        Me.InsExtDate4KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDate4KryptonTextBox.TabIndex = 17
        '
        'InsExtDate3KryptonTextBox
        '
        Me.InsExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDate3", True))
        Me.InsExtDate3KryptonTextBox.Location = New System.Drawing.Point(236, 249)
        Me.InsExtDate3KryptonTextBox.MaxLength = 30
        Me.InsExtDate3KryptonTextBox.Name = "InsExtDate3KryptonTextBox"
        Me.InsExtDate3KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDate3KryptonTextBox.TabIndex = 15
        '
        'InsExtDate2KryptonTextBox
        '
        Me.InsExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDate2", True))
        Me.InsExtDate2KryptonTextBox.Location = New System.Drawing.Point(236, 218)
        Me.InsExtDate2KryptonTextBox.MaxLength = 30
        Me.InsExtDate2KryptonTextBox.Name = "InsExtDate2KryptonTextBox"
        Me.InsExtDate2KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDate2KryptonTextBox.TabIndex = 13
        '
        'InsExtDate1KryptonTextBox
        '
        Me.InsExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDate1", True))
        Me.InsExtDate1KryptonTextBox.Location = New System.Drawing.Point(236, 187)
        Me.InsExtDate1KryptonTextBox.MaxLength = 30
        Me.InsExtDate1KryptonTextBox.Name = "InsExtDate1KryptonTextBox"
        Me.InsExtDate1KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDate1KryptonTextBox.TabIndex = 11
        '
        'InsExtDesc5KryptonTextBox
        '
        Me.InsExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDesc5", True))
        Me.InsExtDesc5KryptonTextBox.Location = New System.Drawing.Point(236, 139)
        Me.InsExtDesc5KryptonTextBox.MaxLength = 30
        Me.InsExtDesc5KryptonTextBox.Name = "InsExtDesc5KryptonTextBox"
        Me.InsExtDesc5KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDesc5KryptonTextBox.TabIndex = 9
        '
        'InsExtDesc4KryptonTextBox
        '
        Me.InsExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDesc4", True))
        Me.InsExtDesc4KryptonTextBox.Location = New System.Drawing.Point(236, 108)
        Me.InsExtDesc4KryptonTextBox.MaxLength = 30
        Me.InsExtDesc4KryptonTextBox.Name = "InsExtDesc4KryptonTextBox"
        Me.InsExtDesc4KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDesc4KryptonTextBox.TabIndex = 7
        '
        'InsExtDesc3KryptonTextBox
        '
        Me.InsExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDesc3", True))
        Me.InsExtDesc3KryptonTextBox.Location = New System.Drawing.Point(236, 77)
        Me.InsExtDesc3KryptonTextBox.MaxLength = 30
        Me.InsExtDesc3KryptonTextBox.Name = "InsExtDesc3KryptonTextBox"
        Me.InsExtDesc3KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDesc3KryptonTextBox.TabIndex = 5
        '
        'InsExtDesc2KryptonTextBox
        '
        Me.InsExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDesc2", True))
        Me.InsExtDesc2KryptonTextBox.Location = New System.Drawing.Point(236, 46)
        Me.InsExtDesc2KryptonTextBox.MaxLength = 30
        Me.InsExtDesc2KryptonTextBox.Name = "InsExtDesc2KryptonTextBox"
        Me.InsExtDesc2KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDesc2KryptonTextBox.TabIndex = 3
        '
        'InsExtDesc1KryptonTextBox
        '
        Me.InsExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "InsExtDesc1", True))
        Me.InsExtDesc1KryptonTextBox.Location = New System.Drawing.Point(236, 15)
        Me.InsExtDesc1KryptonTextBox.MaxLength = 30
        Me.InsExtDesc1KryptonTextBox.Name = "InsExtDesc1KryptonTextBox"
        Me.InsExtDesc1KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.InsExtDesc1KryptonTextBox.TabIndex = 1
        '
        'navELC
        '
        Me.navELC.Controls.Add(CtrExtDesc9Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc9KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc8Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc8KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc7Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc7KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc6Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc6KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc5Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc5KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc4Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc4KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc3Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc3KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc2Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc2KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc1Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc1KryptonTextBox)
        Me.navELC.Controls.Add(CtrExtDesc0Label)
        Me.navELC.Controls.Add(Me.CtrExtDesc0KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue9Label)
        Me.navELC.Controls.Add(Me.CtrValue9KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue8Label)
        Me.navELC.Controls.Add(Me.CtrValue8KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue7Label)
        Me.navELC.Controls.Add(Me.CtrValue7KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue6Label)
        Me.navELC.Controls.Add(Me.CtrValue6KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue5Label)
        Me.navELC.Controls.Add(Me.CtrValue5KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue4Label)
        Me.navELC.Controls.Add(Me.CtrValue4KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue3Label)
        Me.navELC.Controls.Add(Me.CtrValue3KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue2Label)
        Me.navELC.Controls.Add(Me.CtrValue2KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue1Label)
        Me.navELC.Controls.Add(Me.CtrValue1KryptonTextBox)
        Me.navELC.Controls.Add(CtrValue0Label)
        Me.navELC.Controls.Add(Me.CtrValue0KryptonTextBox)
        Me.navELC.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navELC.Name = "navELC"
        Me.navELC.Size = New System.Drawing.Size(972, 514)
        Me.navELC.Text = "Contract"
        '
        'CtrExtDesc9KryptonTextBox
        '
        Me.CtrExtDesc9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc9", True))
        Me.CtrExtDesc9KryptonTextBox.Location = New System.Drawing.Point(650, 338)
        Me.CtrExtDesc9KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc9KryptonTextBox.Name = "CtrExtDesc9KryptonTextBox"
        Me.CtrExtDesc9KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc9KryptonTextBox.TabIndex = 39
        '
        'CtrExtDesc8KryptonTextBox
        '
        Me.CtrExtDesc8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc8", True))
        Me.CtrExtDesc8KryptonTextBox.Location = New System.Drawing.Point(650, 307)
        Me.CtrExtDesc8KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc8KryptonTextBox.Name = "CtrExtDesc8KryptonTextBox"
        Me.CtrExtDesc8KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc8KryptonTextBox.TabIndex = 37
        '
        'CtrExtDesc7KryptonTextBox
        '
        Me.CtrExtDesc7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc7", True))
        Me.CtrExtDesc7KryptonTextBox.Location = New System.Drawing.Point(650, 276)
        Me.CtrExtDesc7KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc7KryptonTextBox.Name = "CtrExtDesc7KryptonTextBox"
        Me.CtrExtDesc7KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc7KryptonTextBox.TabIndex = 35
        '
        'CtrExtDesc6KryptonTextBox
        '
        Me.CtrExtDesc6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc6", True))
        Me.CtrExtDesc6KryptonTextBox.Location = New System.Drawing.Point(650, 245)
        Me.CtrExtDesc6KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc6KryptonTextBox.Name = "CtrExtDesc6KryptonTextBox"
        Me.CtrExtDesc6KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc6KryptonTextBox.TabIndex = 33
        '
        'CtrExtDesc5KryptonTextBox
        '
        Me.CtrExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc5", True))
        Me.CtrExtDesc5KryptonTextBox.Location = New System.Drawing.Point(650, 214)
        Me.CtrExtDesc5KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc5KryptonTextBox.Name = "CtrExtDesc5KryptonTextBox"
        Me.CtrExtDesc5KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc5KryptonTextBox.TabIndex = 31
        '
        'CtrExtDesc4KryptonTextBox
        '
        Me.CtrExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc4", True))
        Me.CtrExtDesc4KryptonTextBox.Location = New System.Drawing.Point(650, 183)
        Me.CtrExtDesc4KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc4KryptonTextBox.Name = "CtrExtDesc4KryptonTextBox"
        Me.CtrExtDesc4KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc4KryptonTextBox.TabIndex = 29
        '
        'CtrExtDesc3KryptonTextBox
        '
        Me.CtrExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc3", True))
        Me.CtrExtDesc3KryptonTextBox.Location = New System.Drawing.Point(650, 152)
        Me.CtrExtDesc3KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc3KryptonTextBox.Name = "CtrExtDesc3KryptonTextBox"
        Me.CtrExtDesc3KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc3KryptonTextBox.TabIndex = 27
        '
        'CtrExtDesc2KryptonTextBox
        '
        Me.CtrExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc2", True))
        Me.CtrExtDesc2KryptonTextBox.Location = New System.Drawing.Point(650, 121)
        Me.CtrExtDesc2KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc2KryptonTextBox.Name = "CtrExtDesc2KryptonTextBox"
        Me.CtrExtDesc2KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc2KryptonTextBox.TabIndex = 25
        '
        'CtrExtDesc1KryptonTextBox
        '
        Me.CtrExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc1", True))
        Me.CtrExtDesc1KryptonTextBox.Location = New System.Drawing.Point(650, 90)
        Me.CtrExtDesc1KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc1KryptonTextBox.Name = "CtrExtDesc1KryptonTextBox"
        Me.CtrExtDesc1KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc1KryptonTextBox.TabIndex = 23
        '
        'CtrExtDesc0KryptonTextBox
        '
        Me.CtrExtDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrExtDesc0", True))
        Me.CtrExtDesc0KryptonTextBox.Location = New System.Drawing.Point(650, 59)
        Me.CtrExtDesc0KryptonTextBox.MaxLength = 30
        Me.CtrExtDesc0KryptonTextBox.Name = "CtrExtDesc0KryptonTextBox"
        Me.CtrExtDesc0KryptonTextBox.Size = New System.Drawing.Size(235, 22)
        Me.CtrExtDesc0KryptonTextBox.TabIndex = 21
        '
        'CtrValue9KryptonTextBox
        '
        Me.CtrValue9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue9", True))
        Me.CtrValue9KryptonTextBox.Location = New System.Drawing.Point(192, 338)
        Me.CtrValue9KryptonTextBox.MaxLength = 30
        Me.CtrValue9KryptonTextBox.Name = "CtrValue9KryptonTextBox"
        Me.CtrValue9KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue9KryptonTextBox.TabIndex = 19
        '
        'CtrValue8KryptonTextBox
        '
        Me.CtrValue8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue8", True))
        Me.CtrValue8KryptonTextBox.Location = New System.Drawing.Point(192, 307)
        Me.CtrValue8KryptonTextBox.MaxLength = 30
        Me.CtrValue8KryptonTextBox.Name = "CtrValue8KryptonTextBox"
        Me.CtrValue8KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue8KryptonTextBox.TabIndex = 17
        '
        'CtrValue7KryptonTextBox
        '
        Me.CtrValue7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue7", True))
        Me.CtrValue7KryptonTextBox.Location = New System.Drawing.Point(192, 276)
        Me.CtrValue7KryptonTextBox.MaxLength = 30
        Me.CtrValue7KryptonTextBox.Name = "CtrValue7KryptonTextBox"
        Me.CtrValue7KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue7KryptonTextBox.TabIndex = 15
        '
        'CtrValue6KryptonTextBox
        '
        Me.CtrValue6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue6", True))
        Me.CtrValue6KryptonTextBox.Location = New System.Drawing.Point(192, 245)
        Me.CtrValue6KryptonTextBox.MaxLength = 30
        Me.CtrValue6KryptonTextBox.Name = "CtrValue6KryptonTextBox"
        Me.CtrValue6KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue6KryptonTextBox.TabIndex = 13
        '
        'CtrValue5KryptonTextBox
        '
        Me.CtrValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue5", True))
        Me.CtrValue5KryptonTextBox.Location = New System.Drawing.Point(192, 214)
        Me.CtrValue5KryptonTextBox.MaxLength = 30
        Me.CtrValue5KryptonTextBox.Name = "CtrValue5KryptonTextBox"
        Me.CtrValue5KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue5KryptonTextBox.TabIndex = 11
        '
        'CtrValue4KryptonTextBox
        '
        Me.CtrValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue4", True))
        Me.CtrValue4KryptonTextBox.Location = New System.Drawing.Point(192, 183)
        Me.CtrValue4KryptonTextBox.MaxLength = 30
        Me.CtrValue4KryptonTextBox.Name = "CtrValue4KryptonTextBox"
        Me.CtrValue4KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue4KryptonTextBox.TabIndex = 9
        '
        'CtrValue3KryptonTextBox
        '
        Me.CtrValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue3", True))
        Me.CtrValue3KryptonTextBox.Location = New System.Drawing.Point(192, 152)
        Me.CtrValue3KryptonTextBox.MaxLength = 30
        Me.CtrValue3KryptonTextBox.Name = "CtrValue3KryptonTextBox"
        Me.CtrValue3KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue3KryptonTextBox.TabIndex = 7
        '
        'CtrValue2KryptonTextBox
        '
        Me.CtrValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue2", True))
        Me.CtrValue2KryptonTextBox.Location = New System.Drawing.Point(192, 121)
        Me.CtrValue2KryptonTextBox.MaxLength = 30
        Me.CtrValue2KryptonTextBox.Name = "CtrValue2KryptonTextBox"
        Me.CtrValue2KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue2KryptonTextBox.TabIndex = 5
        '
        'CtrValue1KryptonTextBox
        '
        Me.CtrValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue1", True))
        Me.CtrValue1KryptonTextBox.Location = New System.Drawing.Point(192, 90)
        Me.CtrValue1KryptonTextBox.MaxLength = 30
        Me.CtrValue1KryptonTextBox.Name = "CtrValue1KryptonTextBox"
        Me.CtrValue1KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue1KryptonTextBox.TabIndex = 3
        '
        'CtrValue0KryptonTextBox
        '
        Me.CtrValue0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "CtrValue0", True))
        Me.CtrValue0KryptonTextBox.Location = New System.Drawing.Point(192, 59)
        Me.CtrValue0KryptonTextBox.MaxLength = 30
        Me.CtrValue0KryptonTextBox.Name = "CtrValue0KryptonTextBox"
        Me.CtrValue0KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CtrValue0KryptonTextBox.TabIndex = 1
        '
        'navTSH
        '
        Me.navTSH.Controls.Add(TshValue5Label)
        Me.navTSH.Controls.Add(Me.TshValue5KryptonTextBox)
        Me.navTSH.Controls.Add(TshValue4Label)
        Me.navTSH.Controls.Add(Me.TshValue4KryptonTextBox)
        Me.navTSH.Controls.Add(TshValue3Label)
        Me.navTSH.Controls.Add(Me.TshValue3KryptonTextBox)
        Me.navTSH.Controls.Add(TshValue2Label)
        Me.navTSH.Controls.Add(Me.TshValue2KryptonTextBox)
        Me.navTSH.Controls.Add(TshValue1Label)
        Me.navTSH.Controls.Add(Me.TshValue1KryptonTextBox)
        Me.navTSH.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navTSH.Name = "navTSH"
        Me.navTSH.Size = New System.Drawing.Size(972, 514)
        Me.navTSH.Text = "TimeSheet"
        '
        'TshValue5KryptonTextBox
        '
        Me.TshValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "TshValue5", True))
        Me.TshValue5KryptonTextBox.Location = New System.Drawing.Point(309, 189)
        Me.TshValue5KryptonTextBox.MaxLength = 30
        Me.TshValue5KryptonTextBox.Name = "TshValue5KryptonTextBox"
        Me.TshValue5KryptonTextBox.Size = New System.Drawing.Size(346, 22)
        Me.TshValue5KryptonTextBox.TabIndex = 9
        '
        'TshValue4KryptonTextBox
        '
        Me.TshValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "TshValue4", True))
        Me.TshValue4KryptonTextBox.Location = New System.Drawing.Point(309, 158)
        Me.TshValue4KryptonTextBox.MaxLength = 30
        Me.TshValue4KryptonTextBox.Name = "TshValue4KryptonTextBox"
        Me.TshValue4KryptonTextBox.Size = New System.Drawing.Size(346, 22)
        Me.TshValue4KryptonTextBox.TabIndex = 7
        '
        'TshValue3KryptonTextBox
        '
        Me.TshValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "TshValue3", True))
        Me.TshValue3KryptonTextBox.Location = New System.Drawing.Point(309, 127)
        Me.TshValue3KryptonTextBox.MaxLength = 30
        Me.TshValue3KryptonTextBox.Name = "TshValue3KryptonTextBox"
        Me.TshValue3KryptonTextBox.Size = New System.Drawing.Size(346, 22)
        Me.TshValue3KryptonTextBox.TabIndex = 5
        '
        'TshValue2KryptonTextBox
        '
        Me.TshValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "TshValue2", True))
        Me.TshValue2KryptonTextBox.Location = New System.Drawing.Point(309, 96)
        Me.TshValue2KryptonTextBox.MaxLength = 30
        Me.TshValue2KryptonTextBox.Name = "TshValue2KryptonTextBox"
        Me.TshValue2KryptonTextBox.Size = New System.Drawing.Size(346, 22)
        Me.TshValue2KryptonTextBox.TabIndex = 3
        '
        'TshValue1KryptonTextBox
        '
        Me.TshValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "TshValue1", True))
        Me.TshValue1KryptonTextBox.Location = New System.Drawing.Point(309, 65)
        Me.TshValue1KryptonTextBox.MaxLength = 30
        Me.TshValue1KryptonTextBox.Name = "TshValue1KryptonTextBox"
        Me.TshValue1KryptonTextBox.Size = New System.Drawing.Size(346, 22)
        Me.TshValue1KryptonTextBox.TabIndex = 1
        '
        'navRecruitment
        '
        Me.navRecruitment.Controls.Add(Me.QueryLink7)
        Me.navRecruitment.Controls.Add(KryptonLabel12)
        Me.navRecruitment.Controls.Add(RcrExtDesc4Label)
        Me.navRecruitment.Controls.Add(Me.RcrExtDesc4KryptonTextBox)
        Me.navRecruitment.Controls.Add(RcrExtDesc3Label)
        Me.navRecruitment.Controls.Add(Me.RcrExtDesc3KryptonTextBox)
        Me.navRecruitment.Controls.Add(RcrExtDesc2Label)
        Me.navRecruitment.Controls.Add(Me.RcrExtDesc2KryptonTextBox)
        Me.navRecruitment.Controls.Add(RcrExtDesc1Label)
        Me.navRecruitment.Controls.Add(Me.RcrExtDesc1KryptonTextBox)
        Me.navRecruitment.Controls.Add(RecruitmentAdminLabel)
        Me.navRecruitment.Controls.Add(Me.RecruitmentAdminKryptonTextBox)
        Me.navRecruitment.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navRecruitment.Name = "navRecruitment"
        Me.navRecruitment.Size = New System.Drawing.Size(972, 514)
        Me.navRecruitment.Text = "Recruitment"
        '
        'QueryLink7
        '
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.RecruitmentAdminKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(414, 53)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 167
        '
        'RecruitmentAdminKryptonTextBox
        '
        Me.RecruitmentAdminKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "RecruitmentAdmin", True))
        Me.RecruitmentAdminKryptonTextBox.Location = New System.Drawing.Point(296, 54)
        Me.RecruitmentAdminKryptonTextBox.MaxLength = 15
        Me.RecruitmentAdminKryptonTextBox.Name = "RecruitmentAdminKryptonTextBox"
        Me.RecruitmentAdminKryptonTextBox.Size = New System.Drawing.Size(111, 22)
        Me.RecruitmentAdminKryptonTextBox.TabIndex = 1
        '
        'RcrExtDesc4KryptonTextBox
        '
        Me.RcrExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "RcrExtDesc4", True))
        Me.RcrExtDesc4KryptonTextBox.Location = New System.Drawing.Point(296, 195)
        Me.RcrExtDesc4KryptonTextBox.MaxLength = 30
        Me.RcrExtDesc4KryptonTextBox.Name = "RcrExtDesc4KryptonTextBox"
        Me.RcrExtDesc4KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.RcrExtDesc4KryptonTextBox.TabIndex = 9
        '
        'RcrExtDesc3KryptonTextBox
        '
        Me.RcrExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "RcrExtDesc3", True))
        Me.RcrExtDesc3KryptonTextBox.Location = New System.Drawing.Point(296, 167)
        Me.RcrExtDesc3KryptonTextBox.MaxLength = 30
        Me.RcrExtDesc3KryptonTextBox.Name = "RcrExtDesc3KryptonTextBox"
        Me.RcrExtDesc3KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.RcrExtDesc3KryptonTextBox.TabIndex = 7
        '
        'RcrExtDesc2KryptonTextBox
        '
        Me.RcrExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "RcrExtDesc2", True))
        Me.RcrExtDesc2KryptonTextBox.Location = New System.Drawing.Point(296, 139)
        Me.RcrExtDesc2KryptonTextBox.MaxLength = 30
        Me.RcrExtDesc2KryptonTextBox.Name = "RcrExtDesc2KryptonTextBox"
        Me.RcrExtDesc2KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.RcrExtDesc2KryptonTextBox.TabIndex = 5
        '
        'RcrExtDesc1KryptonTextBox
        '
        Me.RcrExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "RcrExtDesc1", True))
        Me.RcrExtDesc1KryptonTextBox.Location = New System.Drawing.Point(296, 111)
        Me.RcrExtDesc1KryptonTextBox.MaxLength = 30
        Me.RcrExtDesc1KryptonTextBox.Name = "RcrExtDesc1KryptonTextBox"
        Me.RcrExtDesc1KryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.RcrExtDesc1KryptonTextBox.TabIndex = 3
        '
        'navEPR
        '
        Me.navEPR.AutoScroll = True
        Me.navEPR.Controls.Add(Me.EprExtDesc5KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDesc4KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDesc3KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDesc2KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDesc1KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDate5KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDate4KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDate3KryptonTextBox)
        Me.navEPR.Controls.Add(Me.EprExtDate2KryptonTextBox)
        Me.navEPR.Controls.Add(EprExtDesc1Label)
        Me.navEPR.Controls.Add(EprExtDate1Label)
        Me.navEPR.Controls.Add(Me.EprExtDate1KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue30Label)
        Me.navEPR.Controls.Add(Me.EprValue30KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue29Label)
        Me.navEPR.Controls.Add(Me.EprValue29KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue28Label)
        Me.navEPR.Controls.Add(Me.EprValue28KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue27Label)
        Me.navEPR.Controls.Add(Me.EprValue27KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue26Label)
        Me.navEPR.Controls.Add(Me.EprValue26KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue25Label)
        Me.navEPR.Controls.Add(Me.EprValue25KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue24Label)
        Me.navEPR.Controls.Add(Me.EprValue24KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue23Label)
        Me.navEPR.Controls.Add(Me.EprValue23KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue22Label)
        Me.navEPR.Controls.Add(Me.EprValue22KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue21Label)
        Me.navEPR.Controls.Add(Me.EprValue21KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue20Label)
        Me.navEPR.Controls.Add(Me.EprValue20KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue19Label)
        Me.navEPR.Controls.Add(Me.EprValue19KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue18Label)
        Me.navEPR.Controls.Add(Me.EprValue18KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue17Label)
        Me.navEPR.Controls.Add(Me.EprValue17KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue16Label)
        Me.navEPR.Controls.Add(Me.EprValue16KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue15Label)
        Me.navEPR.Controls.Add(Me.EprValue15KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue14Label)
        Me.navEPR.Controls.Add(Me.EprValue14KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue13Label)
        Me.navEPR.Controls.Add(Me.EprValue13KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue12Label)
        Me.navEPR.Controls.Add(Me.EprValue12KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue11Label)
        Me.navEPR.Controls.Add(Me.EprValue11KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue10Label)
        Me.navEPR.Controls.Add(Me.EprValue10KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue09Label)
        Me.navEPR.Controls.Add(Me.EprValue09KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue08Label)
        Me.navEPR.Controls.Add(Me.EprValue08KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue07Label)
        Me.navEPR.Controls.Add(Me.EprValue07KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue06Label)
        Me.navEPR.Controls.Add(Me.EprValue06KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue05Label)
        Me.navEPR.Controls.Add(Me.EprValue05KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue04Label)
        Me.navEPR.Controls.Add(Me.EprValue04KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue03Label)
        Me.navEPR.Controls.Add(Me.EprValue03KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue02Label)
        Me.navEPR.Controls.Add(Me.EprValue02KryptonTextBox)
        Me.navEPR.Controls.Add(EprValue01Label)
        Me.navEPR.Controls.Add(Me.EprValue01KryptonTextBox)
        Me.navEPR.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navEPR.Name = "navEPR"
        Me.navEPR.Size = New System.Drawing.Size(972, 514)
        Me.navEPR.Text = "Payroll"
        '
        'EprExtDate5KryptonTextBox
        '
        Me.EprExtDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDate5", True))
        Me.EprExtDate5KryptonTextBox.Location = New System.Drawing.Point(697, 195)
        Me.EprExtDate5KryptonTextBox.MaxLength = 20
        Me.EprExtDate5KryptonTextBox.Name = "EprExtDate5KryptonTextBox"
        Me.EprExtDate5KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDate5KryptonTextBox.TabIndex = 69
        '
        'EprExtDate4KryptonTextBox
        '
        Me.EprExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDate4", True))
        Me.EprExtDate4KryptonTextBox.Location = New System.Drawing.Point(697, 164)
        Me.EprExtDate4KryptonTextBox.MaxLength = 20
        Me.EprExtDate4KryptonTextBox.Name = "EprExtDate4KryptonTextBox"
        Me.EprExtDate4KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDate4KryptonTextBox.TabIndex = 67
        '
        'EprExtDate3KryptonTextBox
        '
        Me.EprExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDate3", True))
        Me.EprExtDate3KryptonTextBox.Location = New System.Drawing.Point(697, 133)
        Me.EprExtDate3KryptonTextBox.MaxLength = 20
        Me.EprExtDate3KryptonTextBox.Name = "EprExtDate3KryptonTextBox"
        Me.EprExtDate3KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDate3KryptonTextBox.TabIndex = 65
        '
        'EprExtDate2KryptonTextBox
        '
        Me.EprExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDate2", True))
        Me.EprExtDate2KryptonTextBox.Location = New System.Drawing.Point(697, 102)
        Me.EprExtDate2KryptonTextBox.MaxLength = 20
        Me.EprExtDate2KryptonTextBox.Name = "EprExtDate2KryptonTextBox"
        Me.EprExtDate2KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDate2KryptonTextBox.TabIndex = 63
        '
        'EprExtDate1KryptonTextBox
        '
        Me.EprExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDate1", True))
        Me.EprExtDate1KryptonTextBox.Location = New System.Drawing.Point(697, 71)
        Me.EprExtDate1KryptonTextBox.MaxLength = 20
        Me.EprExtDate1KryptonTextBox.Name = "EprExtDate1KryptonTextBox"
        Me.EprExtDate1KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDate1KryptonTextBox.TabIndex = 61
        '
        'EprValue30KryptonTextBox
        '
        Me.EprValue30KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue30", True))
        Me.EprValue30KryptonTextBox.Location = New System.Drawing.Point(487, 472)
        Me.EprValue30KryptonTextBox.MaxLength = 20
        Me.EprValue30KryptonTextBox.Name = "EprValue30KryptonTextBox"
        Me.EprValue30KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue30KryptonTextBox.TabIndex = 59
        '
        'EprValue29KryptonTextBox
        '
        Me.EprValue29KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue29", True))
        Me.EprValue29KryptonTextBox.Location = New System.Drawing.Point(487, 441)
        Me.EprValue29KryptonTextBox.MaxLength = 20
        Me.EprValue29KryptonTextBox.Name = "EprValue29KryptonTextBox"
        Me.EprValue29KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue29KryptonTextBox.TabIndex = 57
        '
        'EprValue28KryptonTextBox
        '
        Me.EprValue28KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue28", True))
        Me.EprValue28KryptonTextBox.Location = New System.Drawing.Point(487, 410)
        Me.EprValue28KryptonTextBox.MaxLength = 20
        Me.EprValue28KryptonTextBox.Name = "EprValue28KryptonTextBox"
        Me.EprValue28KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue28KryptonTextBox.TabIndex = 55
        '
        'EprValue27KryptonTextBox
        '
        Me.EprValue27KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue27", True))
        Me.EprValue27KryptonTextBox.Location = New System.Drawing.Point(487, 379)
        Me.EprValue27KryptonTextBox.MaxLength = 20
        Me.EprValue27KryptonTextBox.Name = "EprValue27KryptonTextBox"
        Me.EprValue27KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue27KryptonTextBox.TabIndex = 53
        '
        'EprValue26KryptonTextBox
        '
        Me.EprValue26KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue26", True))
        Me.EprValue26KryptonTextBox.Location = New System.Drawing.Point(487, 348)
        Me.EprValue26KryptonTextBox.MaxLength = 20
        Me.EprValue26KryptonTextBox.Name = "EprValue26KryptonTextBox"
        Me.EprValue26KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue26KryptonTextBox.TabIndex = 51
        '
        'EprValue25KryptonTextBox
        '
        Me.EprValue25KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue25", True))
        Me.EprValue25KryptonTextBox.Location = New System.Drawing.Point(487, 317)
        Me.EprValue25KryptonTextBox.MaxLength = 20
        Me.EprValue25KryptonTextBox.Name = "EprValue25KryptonTextBox"
        Me.EprValue25KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue25KryptonTextBox.TabIndex = 49
        '
        'EprValue24KryptonTextBox
        '
        Me.EprValue24KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue24", True))
        Me.EprValue24KryptonTextBox.Location = New System.Drawing.Point(487, 286)
        Me.EprValue24KryptonTextBox.MaxLength = 20
        Me.EprValue24KryptonTextBox.Name = "EprValue24KryptonTextBox"
        Me.EprValue24KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue24KryptonTextBox.TabIndex = 47
        '
        'EprValue23KryptonTextBox
        '
        Me.EprValue23KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue23", True))
        Me.EprValue23KryptonTextBox.Location = New System.Drawing.Point(487, 255)
        Me.EprValue23KryptonTextBox.MaxLength = 20
        Me.EprValue23KryptonTextBox.Name = "EprValue23KryptonTextBox"
        Me.EprValue23KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue23KryptonTextBox.TabIndex = 45
        '
        'EprValue22KryptonTextBox
        '
        Me.EprValue22KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue22", True))
        Me.EprValue22KryptonTextBox.Location = New System.Drawing.Point(487, 224)
        Me.EprValue22KryptonTextBox.MaxLength = 20
        Me.EprValue22KryptonTextBox.Name = "EprValue22KryptonTextBox"
        Me.EprValue22KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue22KryptonTextBox.TabIndex = 43
        '
        'EprValue21KryptonTextBox
        '
        Me.EprValue21KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue21", True))
        Me.EprValue21KryptonTextBox.Location = New System.Drawing.Point(487, 193)
        Me.EprValue21KryptonTextBox.MaxLength = 20
        Me.EprValue21KryptonTextBox.Name = "EprValue21KryptonTextBox"
        Me.EprValue21KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue21KryptonTextBox.TabIndex = 41
        '
        'EprValue20KryptonTextBox
        '
        Me.EprValue20KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue20", True))
        Me.EprValue20KryptonTextBox.Location = New System.Drawing.Point(487, 162)
        Me.EprValue20KryptonTextBox.MaxLength = 20
        Me.EprValue20KryptonTextBox.Name = "EprValue20KryptonTextBox"
        Me.EprValue20KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue20KryptonTextBox.TabIndex = 39
        '
        'EprValue19KryptonTextBox
        '
        Me.EprValue19KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue19", True))
        Me.EprValue19KryptonTextBox.Location = New System.Drawing.Point(487, 131)
        Me.EprValue19KryptonTextBox.MaxLength = 20
        Me.EprValue19KryptonTextBox.Name = "EprValue19KryptonTextBox"
        Me.EprValue19KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue19KryptonTextBox.TabIndex = 37
        '
        'EprValue18KryptonTextBox
        '
        Me.EprValue18KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue18", True))
        Me.EprValue18KryptonTextBox.Location = New System.Drawing.Point(487, 100)
        Me.EprValue18KryptonTextBox.MaxLength = 20
        Me.EprValue18KryptonTextBox.Name = "EprValue18KryptonTextBox"
        Me.EprValue18KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue18KryptonTextBox.TabIndex = 35
        '
        'EprValue17KryptonTextBox
        '
        Me.EprValue17KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue17", True))
        Me.EprValue17KryptonTextBox.Location = New System.Drawing.Point(487, 69)
        Me.EprValue17KryptonTextBox.MaxLength = 20
        Me.EprValue17KryptonTextBox.Name = "EprValue17KryptonTextBox"
        Me.EprValue17KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue17KryptonTextBox.TabIndex = 33
        '
        'EprValue16KryptonTextBox
        '
        Me.EprValue16KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue16", True))
        Me.EprValue16KryptonTextBox.Location = New System.Drawing.Point(487, 38)
        Me.EprValue16KryptonTextBox.MaxLength = 20
        Me.EprValue16KryptonTextBox.Name = "EprValue16KryptonTextBox"
        Me.EprValue16KryptonTextBox.Size = New System.Drawing.Size(177, 22)
        Me.EprValue16KryptonTextBox.TabIndex = 31
        '
        'EprValue15KryptonTextBox
        '
        Me.EprValue15KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue15", True))
        Me.EprValue15KryptonTextBox.Location = New System.Drawing.Point(145, 472)
        Me.EprValue15KryptonTextBox.MaxLength = 20
        Me.EprValue15KryptonTextBox.Name = "EprValue15KryptonTextBox"
        Me.EprValue15KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue15KryptonTextBox.TabIndex = 29
        '
        'EprValue14KryptonTextBox
        '
        Me.EprValue14KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue14", True))
        Me.EprValue14KryptonTextBox.Location = New System.Drawing.Point(145, 441)
        Me.EprValue14KryptonTextBox.MaxLength = 20
        Me.EprValue14KryptonTextBox.Name = "EprValue14KryptonTextBox"
        Me.EprValue14KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue14KryptonTextBox.TabIndex = 27
        '
        'EprValue13KryptonTextBox
        '
        Me.EprValue13KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue13", True))
        Me.EprValue13KryptonTextBox.Location = New System.Drawing.Point(145, 410)
        Me.EprValue13KryptonTextBox.MaxLength = 20
        Me.EprValue13KryptonTextBox.Name = "EprValue13KryptonTextBox"
        Me.EprValue13KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue13KryptonTextBox.TabIndex = 25
        '
        'EprValue12KryptonTextBox
        '
        Me.EprValue12KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue12", True))
        Me.EprValue12KryptonTextBox.Location = New System.Drawing.Point(145, 379)
        Me.EprValue12KryptonTextBox.MaxLength = 20
        Me.EprValue12KryptonTextBox.Name = "EprValue12KryptonTextBox"
        Me.EprValue12KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue12KryptonTextBox.TabIndex = 23
        '
        'EprValue11KryptonTextBox
        '
        Me.EprValue11KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue11", True))
        Me.EprValue11KryptonTextBox.Location = New System.Drawing.Point(145, 348)
        Me.EprValue11KryptonTextBox.MaxLength = 20
        Me.EprValue11KryptonTextBox.Name = "EprValue11KryptonTextBox"
        Me.EprValue11KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue11KryptonTextBox.TabIndex = 21
        '
        'EprValue10KryptonTextBox
        '
        Me.EprValue10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue10", True))
        Me.EprValue10KryptonTextBox.Location = New System.Drawing.Point(145, 317)
        Me.EprValue10KryptonTextBox.MaxLength = 20
        Me.EprValue10KryptonTextBox.Name = "EprValue10KryptonTextBox"
        Me.EprValue10KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue10KryptonTextBox.TabIndex = 19
        '
        'EprValue09KryptonTextBox
        '
        Me.EprValue09KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue09", True))
        Me.EprValue09KryptonTextBox.Location = New System.Drawing.Point(145, 286)
        Me.EprValue09KryptonTextBox.MaxLength = 20
        Me.EprValue09KryptonTextBox.Name = "EprValue09KryptonTextBox"
        Me.EprValue09KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue09KryptonTextBox.TabIndex = 17
        '
        'EprValue08KryptonTextBox
        '
        Me.EprValue08KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue08", True))
        Me.EprValue08KryptonTextBox.Location = New System.Drawing.Point(145, 255)
        Me.EprValue08KryptonTextBox.MaxLength = 20
        Me.EprValue08KryptonTextBox.Name = "EprValue08KryptonTextBox"
        Me.EprValue08KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue08KryptonTextBox.TabIndex = 15
        '
        'EprValue07KryptonTextBox
        '
        Me.EprValue07KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue07", True))
        Me.EprValue07KryptonTextBox.Location = New System.Drawing.Point(145, 224)
        Me.EprValue07KryptonTextBox.MaxLength = 20
        Me.EprValue07KryptonTextBox.Name = "EprValue07KryptonTextBox"
        Me.EprValue07KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue07KryptonTextBox.TabIndex = 13
        '
        'EprValue06KryptonTextBox
        '
        Me.EprValue06KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue06", True))
        Me.EprValue06KryptonTextBox.Location = New System.Drawing.Point(145, 193)
        Me.EprValue06KryptonTextBox.MaxLength = 20
        Me.EprValue06KryptonTextBox.Name = "EprValue06KryptonTextBox"
        Me.EprValue06KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue06KryptonTextBox.TabIndex = 11
        '
        'EprValue05KryptonTextBox
        '
        Me.EprValue05KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue05", True))
        Me.EprValue05KryptonTextBox.Location = New System.Drawing.Point(145, 162)
        Me.EprValue05KryptonTextBox.MaxLength = 20
        Me.EprValue05KryptonTextBox.Name = "EprValue05KryptonTextBox"
        Me.EprValue05KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue05KryptonTextBox.TabIndex = 9
        '
        'EprValue04KryptonTextBox
        '
        Me.EprValue04KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue04", True))
        Me.EprValue04KryptonTextBox.Location = New System.Drawing.Point(145, 131)
        Me.EprValue04KryptonTextBox.MaxLength = 20
        Me.EprValue04KryptonTextBox.Name = "EprValue04KryptonTextBox"
        Me.EprValue04KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue04KryptonTextBox.TabIndex = 7
        '
        'EprValue03KryptonTextBox
        '
        Me.EprValue03KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue03", True))
        Me.EprValue03KryptonTextBox.Location = New System.Drawing.Point(145, 100)
        Me.EprValue03KryptonTextBox.MaxLength = 20
        Me.EprValue03KryptonTextBox.Name = "EprValue03KryptonTextBox"
        Me.EprValue03KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue03KryptonTextBox.TabIndex = 5
        '
        'EprValue02KryptonTextBox
        '
        Me.EprValue02KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue02", True))
        Me.EprValue02KryptonTextBox.Location = New System.Drawing.Point(145, 69)
        Me.EprValue02KryptonTextBox.MaxLength = 20
        Me.EprValue02KryptonTextBox.Name = "EprValue02KryptonTextBox"
        Me.EprValue02KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue02KryptonTextBox.TabIndex = 3
        '
        'EprValue01KryptonTextBox
        '
        Me.EprValue01KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprValue01", True))
        Me.EprValue01KryptonTextBox.Location = New System.Drawing.Point(145, 38)
        Me.EprValue01KryptonTextBox.MaxLength = 20
        Me.EprValue01KryptonTextBox.Name = "EprValue01KryptonTextBox"
        Me.EprValue01KryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.EprValue01KryptonTextBox.TabIndex = 1
        '
        'HRLABBindingSource
        '
        Me.HRLABBindingSource.DataSource = GetType(velvatix.BO.HR.HRLAB)
        '
        'EprExtDesc1KryptonTextBox
        '
        Me.EprExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDesc1", True))
        Me.EprExtDesc1KryptonTextBox.Location = New System.Drawing.Point(697, 255)
        Me.EprExtDesc1KryptonTextBox.Name = "EprExtDesc1KryptonTextBox"
        Me.EprExtDesc1KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDesc1KryptonTextBox.TabIndex = 70
        '
        'EprExtDesc2KryptonTextBox
        '
        Me.EprExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDesc2", True))
        Me.EprExtDesc2KryptonTextBox.Location = New System.Drawing.Point(697, 286)
        Me.EprExtDesc2KryptonTextBox.Name = "EprExtDesc2KryptonTextBox"
        Me.EprExtDesc2KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDesc2KryptonTextBox.TabIndex = 71
        '
        'EprExtDesc3KryptonTextBox
        '
        Me.EprExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDesc3", True))
        Me.EprExtDesc3KryptonTextBox.Location = New System.Drawing.Point(697, 317)
        Me.EprExtDesc3KryptonTextBox.Name = "EprExtDesc3KryptonTextBox"
        Me.EprExtDesc3KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDesc3KryptonTextBox.TabIndex = 72
        '
        'EprExtDesc4KryptonTextBox
        '
        Me.EprExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDesc4", True))
        Me.EprExtDesc4KryptonTextBox.Location = New System.Drawing.Point(697, 348)
        Me.EprExtDesc4KryptonTextBox.Name = "EprExtDesc4KryptonTextBox"
        Me.EprExtDesc4KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDesc4KryptonTextBox.TabIndex = 73
        '
        'EprExtDesc5KryptonTextBox
        '
        Me.EprExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRLABBindingSource, "EprExtDesc5", True))
        Me.EprExtDesc5KryptonTextBox.Location = New System.Drawing.Point(697, 379)
        Me.EprExtDesc5KryptonTextBox.Name = "EprExtDesc5KryptonTextBox"
        Me.EprExtDesc5KryptonTextBox.Size = New System.Drawing.Size(189, 22)
        Me.EprExtDesc5KryptonTextBox.TabIndex = 75
        '
        'EprExtDesc1Label
        '
        EprExtDesc1Label.Location = New System.Drawing.Point(697, 227)
        EprExtDesc1Label.Name = "EprExtDesc1Label"
        EprExtDesc1Label.Size = New System.Drawing.Size(80, 19)
        EprExtDesc1Label.TabIndex = 60
        EprExtDesc1Label.Text = "Epr Ext Desc1:"
        '
        'HRLABUI
        '
        Me.Name = "HRLABUI"
        Me.Size = New System.Drawing.Size(976, 632)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.HRLABBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
