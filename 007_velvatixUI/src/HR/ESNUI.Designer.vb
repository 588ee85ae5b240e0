Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ESNUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CntTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ContactIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DobLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NickNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OccupationLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ImLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WebLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TelephoneLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EsnNotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.RelEmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IsAliveLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IsEmergencyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ESNBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CntTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ContactIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ContactNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DobKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NickNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OccupationKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ImKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WebKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Phone1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RelEmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AliveKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.IsEmergencyKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.CNTLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ESNBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CNTLink1)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.IsEmergencyLabel)
        Me.WP.Controls.Add(Me.IsEmergencyKryptonCheckBox)
        Me.WP.Controls.Add(Me.IsAliveLabel)
        Me.WP.Controls.Add(Me.AliveKryptonCheckBox)
        Me.WP.Controls.Add(Me.RelEmplCodeLabel)
        Me.WP.Controls.Add(Me.RelEmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.EsnNotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.TelephoneLabel)
        Me.WP.Controls.Add(Me.Phone1KryptonTextBox)
        Me.WP.Controls.Add(Me.WebLabel)
        Me.WP.Controls.Add(Me.WebKryptonTextBox)
        Me.WP.Controls.Add(Me.ImLabel)
        Me.WP.Controls.Add(Me.ImKryptonTextBox)
        Me.WP.Controls.Add(Me.EmailLabel)
        Me.WP.Controls.Add(Me.EmailKryptonTextBox)
        Me.WP.Controls.Add(Me.OccupationLabel)
        Me.WP.Controls.Add(Me.OccupationKryptonTextBox)
        Me.WP.Controls.Add(Me.NickNameLabel)
        Me.WP.Controls.Add(Me.NickNameKryptonTextBox)
        Me.WP.Controls.Add(Me.DobLabel)
        Me.WP.Controls.Add(Me.DobKryptonTextBox)
        Me.WP.Controls.Add(Me.ContactNameKryptonTextBox)
        Me.WP.Controls.Add(Me.ContactIdLabel)
        Me.WP.Controls.Add(Me.ContactIdKryptonTextBox)
        Me.WP.Controls.Add(Me.CntTypeLabel)
        Me.WP.Controls.Add(Me.CntTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Size = New System.Drawing.Size(845, 636)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(847, 714)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNoLabel
        '
        Me.LineNoLabel.Location = New System.Drawing.Point(31, 17)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(161, 20)
        Me.LineNoLabel.TabIndex = 0
        Me.LineNoLabel.Text = "Line No:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(377, 17)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(128, 20)
        Me.EmplCodeLabel.TabIndex = 2
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'CntTypeLabel
        '
        Me.CntTypeLabel.Location = New System.Drawing.Point(31, 107)
        Me.CntTypeLabel.Name = "CntTypeLabel"
        Me.CntTypeLabel.Size = New System.Drawing.Size(161, 20)
        Me.CntTypeLabel.TabIndex = 4
        Me.CntTypeLabel.Text = "Cnt Type:"
        '
        'ContactIdLabel
        '
        Me.ContactIdLabel.Location = New System.Drawing.Point(31, 76)
        Me.ContactIdLabel.Name = "ContactIdLabel"
        Me.ContactIdLabel.Size = New System.Drawing.Size(161, 20)
        Me.ContactIdLabel.TabIndex = 6
        Me.ContactIdLabel.Text = "Contact Id:"
        '
        'DobLabel
        '
        Me.DobLabel.Location = New System.Drawing.Point(31, 186)
        Me.DobLabel.Name = "DobLabel"
        Me.DobLabel.Size = New System.Drawing.Size(161, 20)
        Me.DobLabel.TabIndex = 9
        Me.DobLabel.Text = "Dob:"
        '
        'NickNameLabel
        '
        Me.NickNameLabel.Location = New System.Drawing.Point(31, 226)
        Me.NickNameLabel.Name = "NickNameLabel"
        Me.NickNameLabel.Size = New System.Drawing.Size(161, 20)
        Me.NickNameLabel.TabIndex = 11
        Me.NickNameLabel.Text = "Nick Name:"
        '
        'OccupationLabel
        '
        Me.OccupationLabel.Location = New System.Drawing.Point(31, 255)
        Me.OccupationLabel.Name = "OccupationLabel"
        Me.OccupationLabel.Size = New System.Drawing.Size(161, 20)
        Me.OccupationLabel.TabIndex = 13
        Me.OccupationLabel.Text = "Occupation:"
        '
        'EmailLabel
        '
        Me.EmailLabel.Location = New System.Drawing.Point(31, 397)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(170, 20)
        Me.EmailLabel.TabIndex = 15
        Me.EmailLabel.Text = "Email:"
        '
        'ImLabel
        '
        Me.ImLabel.Location = New System.Drawing.Point(31, 428)
        Me.ImLabel.Name = "ImLabel"
        Me.ImLabel.Size = New System.Drawing.Size(170, 20)
        Me.ImLabel.TabIndex = 17
        Me.ImLabel.Text = "Im:"
        '
        'WebLabel
        '
        Me.WebLabel.Location = New System.Drawing.Point(31, 459)
        Me.WebLabel.Name = "WebLabel"
        Me.WebLabel.Size = New System.Drawing.Size(170, 20)
        Me.WebLabel.TabIndex = 19
        Me.WebLabel.Text = "Web:"
        '
        'TelephoneLabel
        '
        Me.TelephoneLabel.Location = New System.Drawing.Point(31, 490)
        Me.TelephoneLabel.Name = "TelephoneLabel"
        Me.TelephoneLabel.Size = New System.Drawing.Size(170, 20)
        Me.TelephoneLabel.TabIndex = 21
        Me.TelephoneLabel.Text = "Phone1:"
        '
        'EsnNotesLabel
        '
        Me.EsnNotesLabel.Location = New System.Drawing.Point(31, 350)
        Me.EsnNotesLabel.Name = "EsnNotesLabel"
        Me.EsnNotesLabel.Size = New System.Drawing.Size(161, 20)
        Me.EsnNotesLabel.TabIndex = 23
        Me.EsnNotesLabel.Text = "Notes:"
        '
        'RelEmplCodeLabel
        '
        Me.RelEmplCodeLabel.Location = New System.Drawing.Point(31, 293)
        Me.RelEmplCodeLabel.Name = "RelEmplCodeLabel"
        Me.RelEmplCodeLabel.Size = New System.Drawing.Size(161, 20)
        Me.RelEmplCodeLabel.TabIndex = 25
        Me.RelEmplCodeLabel.Text = "Rel Empl Code:"
        '
        'IsAliveLabel
        '
        Me.IsAliveLabel.Location = New System.Drawing.Point(389, 186)
        Me.IsAliveLabel.Name = "IsAliveLabel"
        Me.IsAliveLabel.Size = New System.Drawing.Size(100, 20)
        Me.IsAliveLabel.TabIndex = 27
        Me.IsAliveLabel.Text = "Alive:"
        '
        'IsEmergencyLabel
        '
        Me.IsEmergencyLabel.Location = New System.Drawing.Point(31, 138)
        Me.IsEmergencyLabel.Name = "IsEmergencyLabel"
        Me.IsEmergencyLabel.Size = New System.Drawing.Size(161, 20)
        Me.IsEmergencyLabel.TabIndex = 29
        Me.IsEmergencyLabel.Text = "Is Emergency:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(646, 17)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(175, 20)
        Me.KryptonLabel12.TabIndex = 173
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(347, 296)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(327, 20)
        Me.KryptonLabel1.TabIndex = 173
        Me.KryptonLabel1.Text = "..."
        '
        'ESNBindingSource
        '
        Me.ESNBindingSource.DataSource = GetType(velvatix.BO.HR.ESN)
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(14, 10)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LineNoKryptonTextBox.TabIndex = 0
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(508, 14)
        Me.EmplCodeKryptonTextBox.MaxLength = 15
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'CntTypeKryptonTextBox
        '
        Me.CntTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "CntType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CntTypeKryptonTextBox.Location = New System.Drawing.Point(213, 107)
        Me.CntTypeKryptonTextBox.Name = "CntTypeKryptonTextBox"
        Me.CntTypeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CntTypeKryptonTextBox.TabIndex = 4
        '
        'ContactIdKryptonTextBox
        '
        Me.ContactIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "ContactId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContactIdKryptonTextBox.Location = New System.Drawing.Point(213, 76)
        Me.ContactIdKryptonTextBox.Name = "ContactIdKryptonTextBox"
        Me.ContactIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ContactIdKryptonTextBox.TabIndex = 2
        '
        'ContactNameKryptonTextBox
        '
        Me.ContactNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "ContactName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContactNameKryptonTextBox.Location = New System.Drawing.Point(349, 76)
        Me.ContactNameKryptonTextBox.Name = "ContactNameKryptonTextBox"
        Me.ContactNameKryptonTextBox.Size = New System.Drawing.Size(472, 23)
        Me.ContactNameKryptonTextBox.TabIndex = 3
        '
        'DobKryptonTextBox
        '
        Me.DobKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "Dob", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DobKryptonTextBox.Location = New System.Drawing.Point(213, 186)
        Me.DobKryptonTextBox.Name = "DobKryptonTextBox"
        Me.DobKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DobKryptonTextBox.TabIndex = 6
        Me.DobKryptonTextBox.Tag = ""
        '
        'NickNameKryptonTextBox
        '
        Me.NickNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "NickName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NickNameKryptonTextBox.Location = New System.Drawing.Point(213, 226)
        Me.NickNameKryptonTextBox.Name = "NickNameKryptonTextBox"
        Me.NickNameKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.NickNameKryptonTextBox.TabIndex = 8
        '
        'OccupationKryptonTextBox
        '
        Me.OccupationKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "Occupation", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OccupationKryptonTextBox.Location = New System.Drawing.Point(213, 255)
        Me.OccupationKryptonTextBox.Name = "OccupationKryptonTextBox"
        Me.OccupationKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.OccupationKryptonTextBox.TabIndex = 9
        '
        'EmailKryptonTextBox
        '
        Me.EmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "Email", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmailKryptonTextBox.Location = New System.Drawing.Point(213, 397)
        Me.EmailKryptonTextBox.Name = "EmailKryptonTextBox"
        Me.EmailKryptonTextBox.Size = New System.Drawing.Size(608, 23)
        Me.EmailKryptonTextBox.TabIndex = 12
        '
        'ImKryptonTextBox
        '
        Me.ImKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "Im", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ImKryptonTextBox.Location = New System.Drawing.Point(213, 428)
        Me.ImKryptonTextBox.Name = "ImKryptonTextBox"
        Me.ImKryptonTextBox.Size = New System.Drawing.Size(608, 23)
        Me.ImKryptonTextBox.TabIndex = 13
        '
        'WebKryptonTextBox
        '
        Me.WebKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "Web", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WebKryptonTextBox.Location = New System.Drawing.Point(213, 459)
        Me.WebKryptonTextBox.Name = "WebKryptonTextBox"
        Me.WebKryptonTextBox.Size = New System.Drawing.Size(608, 23)
        Me.WebKryptonTextBox.TabIndex = 14
        '
        'Phone1KryptonTextBox
        '
        Me.Phone1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "Phone1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Phone1KryptonTextBox.Location = New System.Drawing.Point(213, 490)
        Me.Phone1KryptonTextBox.Name = "Phone1KryptonTextBox"
        Me.Phone1KryptonTextBox.Size = New System.Drawing.Size(608, 23)
        Me.Phone1KryptonTextBox.TabIndex = 15
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(213, 350)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(608, 23)
        Me.NotesKryptonTextBox.TabIndex = 11
        '
        'RelEmplCodeKryptonTextBox
        '
        Me.RelEmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESNBindingSource, "RelEmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RelEmplCodeKryptonTextBox.Location = New System.Drawing.Point(213, 293)
        Me.RelEmplCodeKryptonTextBox.MaxLength = 15
        Me.RelEmplCodeKryptonTextBox.Name = "RelEmplCodeKryptonTextBox"
        Me.RelEmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.RelEmplCodeKryptonTextBox.TabIndex = 10
        '
        'AliveKryptonCheckBox
        '
        Me.AliveKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AliveKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.ESNBindingSource, "Alive", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AliveKryptonCheckBox.Location = New System.Drawing.Point(555, 186)
        Me.AliveKryptonCheckBox.Name = "AliveKryptonCheckBox"
        Me.AliveKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.AliveKryptonCheckBox.TabIndex = 7
        Me.AliveKryptonCheckBox.Text = "_"
        '
        'IsEmergencyKryptonCheckBox
        '
        Me.IsEmergencyKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.IsEmergencyKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.ESNBindingSource, "IsEmergency", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IsEmergencyKryptonCheckBox.Location = New System.Drawing.Point(213, 138)
        Me.IsEmergencyKryptonCheckBox.Name = "IsEmergencyKryptonCheckBox"
        Me.IsEmergencyKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.IsEmergencyKryptonCheckBox.TabIndex = 5
        Me.IsEmergencyKryptonCheckBox.Text = "_"
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.LineNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(199, 7)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(134, 58)
        Me.readonly1.TabIndex = 0
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.DobKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(313, 186)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 161
        Me.CalendarLink1.TabStop = False
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(615, 14)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 174
        '
        'CNTLink1
        '
        Me.CNTLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CNTLink1.BackColor = System.Drawing.Color.Transparent
        Me.CNTLink1.DescriptionLabel = Nothing
        Me.CNTLink1.LinkLabel = Nothing
        Me.CNTLink1.LinkSourceCode = "00"
        Me.CNTLink1.LinkTextBox = Me.ContactIdKryptonTextBox
        Me.CNTLink1.Location = New System.Drawing.Point(315, 73)
        Me.CNTLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CNTLink1.Name = "CNTLink1"
        Me.CNTLink1.Prompt = ""
        Me.CNTLink1.Size = New System.Drawing.Size(27, 23)
        Me.CNTLink1.TabIndex = 174
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.RelEmplCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(320, 293)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 174
        '
        'ESNUI
        '
        Me.Size = New System.Drawing.Size(847, 714)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ESNBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RelEmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ESNBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Phone1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WebKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ImKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OccupationKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NickNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DobKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ContactNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ContactIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CntTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IsEmergencyKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AliveKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents CNTLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IsEmergencyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IsAliveLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RelEmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EsnNotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TelephoneLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WebLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ImLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OccupationLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NickNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DobLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContactIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CntTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
