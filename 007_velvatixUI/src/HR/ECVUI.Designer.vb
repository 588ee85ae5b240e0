Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ECVUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PageNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ECVBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents CompanyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReferenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WorkPositionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AchivementsKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ProjectKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FromDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkPositionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AchivementsLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProjectLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CompanyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PageNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox

    'Gizmox NOTE: The following procedure is required by the Gizmox-Web Form Designer
    'It can be modified using the Gizmox-Web Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PageNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CompanyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ProjectLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AchivementsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WorkPositionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ToDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FromDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.ECVBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PageNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CompanyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ProjectKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AchivementsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WorkPositionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReferenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FromDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ECVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.FromDateLabel)
        Me.WP.Controls.Add(Me.FromDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ToDateLabel)
        Me.WP.Controls.Add(Me.ToDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ReferenceLabel)
        Me.WP.Controls.Add(Me.ReferenceKryptonTextBox)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.WorkPositionLabel)
        Me.WP.Controls.Add(Me.WorkPositionKryptonTextBox)
        Me.WP.Controls.Add(Me.AchivementsLabel)
        Me.WP.Controls.Add(Me.AchivementsKryptonTextBox)
        Me.WP.Controls.Add(Me.ProjectLabel)
        Me.WP.Controls.Add(Me.ProjectKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.CompanyLabel)
        Me.WP.Controls.Add(Me.CompanyKryptonTextBox)
        Me.WP.Controls.Add(Me.PageNoLabel)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PageNoLabel
        '
        Me.PageNoLabel.Location = New System.Drawing.Point(25, 17)
        Me.PageNoLabel.Name = "PageNoLabel"
        Me.PageNoLabel.Size = New System.Drawing.Size(165, 20)
        Me.PageNoLabel.TabIndex = 0
        Me.PageNoLabel.Text = "Page No:"
        '
        'CompanyLabel
        '
        Me.CompanyLabel.Location = New System.Drawing.Point(25, 155)
        Me.CompanyLabel.Name = "CompanyLabel"
        Me.CompanyLabel.Size = New System.Drawing.Size(165, 20)
        Me.CompanyLabel.TabIndex = 2
        Me.CompanyLabel.Text = "Company:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(25, 59)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(165, 20)
        Me.EmplCodeLabel.TabIndex = 4
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'ProjectLabel
        '
        Me.ProjectLabel.Location = New System.Drawing.Point(25, 234)
        Me.ProjectLabel.Name = "ProjectLabel"
        Me.ProjectLabel.Size = New System.Drawing.Size(165, 20)
        Me.ProjectLabel.TabIndex = 6
        Me.ProjectLabel.Text = "Project:"
        '
        'AchivementsLabel
        '
        Me.AchivementsLabel.Location = New System.Drawing.Point(25, 265)
        Me.AchivementsLabel.Name = "AchivementsLabel"
        Me.AchivementsLabel.Size = New System.Drawing.Size(165, 20)
        Me.AchivementsLabel.TabIndex = 8
        Me.AchivementsLabel.Text = "Achivements:"
        '
        'WorkPositionLabel
        '
        Me.WorkPositionLabel.Location = New System.Drawing.Point(25, 186)
        Me.WorkPositionLabel.Name = "WorkPositionLabel"
        Me.WorkPositionLabel.Size = New System.Drawing.Size(165, 20)
        Me.WorkPositionLabel.TabIndex = 10
        Me.WorkPositionLabel.Text = "Work Position:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(25, 354)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(165, 20)
        Me.NotesLabel.TabIndex = 12
        Me.NotesLabel.Text = "Notes:"
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.Location = New System.Drawing.Point(25, 296)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(165, 20)
        Me.ReferenceLabel.TabIndex = 14
        Me.ReferenceLabel.Text = "Reference:"
        '
        'ToDateLabel
        '
        Me.ToDateLabel.Location = New System.Drawing.Point(536, 108)
        Me.ToDateLabel.Name = "ToDateLabel"
        Me.ToDateLabel.Size = New System.Drawing.Size(66, 20)
        Me.ToDateLabel.TabIndex = 16
        Me.ToDateLabel.Text = "To Date:"
        '
        'FromDateLabel
        '
        Me.FromDateLabel.Location = New System.Drawing.Point(25, 108)
        Me.FromDateLabel.Name = "FromDateLabel"
        Me.FromDateLabel.Size = New System.Drawing.Size(165, 20)
        Me.FromDateLabel.TabIndex = 18
        Me.FromDateLabel.Text = "From Date:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(391, 62)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(256, 20)
        Me.KryptonLabel12.TabIndex = 171
        Me.KryptonLabel12.Text = "..."
        '
        'ECVBindingSource
        '
        Me.ECVBindingSource.DataSource = GetType(velvatix.BO.HR.ECV)
        '
        'PageNoKryptonTextBox
        '
        Me.PageNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "PageNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PageNoKryptonTextBox.Location = New System.Drawing.Point(31, 6)
        Me.PageNoKryptonTextBox.Name = "PageNoKryptonTextBox"
        Me.PageNoKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PageNoKryptonTextBox.TabIndex = 1
        '
        'CompanyKryptonTextBox
        '
        Me.CompanyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "Company", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CompanyKryptonTextBox.Location = New System.Drawing.Point(234, 155)
        Me.CompanyKryptonTextBox.Name = "CompanyKryptonTextBox"
        Me.CompanyKryptonTextBox.Size = New System.Drawing.Size(562, 23)
        Me.CompanyKryptonTextBox.TabIndex = 4
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(234, 59)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(122, 23)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'ProjectKryptonTextBox
        '
        Me.ProjectKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "Project", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ProjectKryptonTextBox.Location = New System.Drawing.Point(234, 234)
        Me.ProjectKryptonTextBox.Name = "ProjectKryptonTextBox"
        Me.ProjectKryptonTextBox.Size = New System.Drawing.Size(562, 23)
        Me.ProjectKryptonTextBox.TabIndex = 6
        '
        'AchivementsKryptonTextBox
        '
        Me.AchivementsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "Achivements", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AchivementsKryptonTextBox.Location = New System.Drawing.Point(234, 265)
        Me.AchivementsKryptonTextBox.Name = "AchivementsKryptonTextBox"
        Me.AchivementsKryptonTextBox.Size = New System.Drawing.Size(562, 23)
        Me.AchivementsKryptonTextBox.TabIndex = 7
        '
        'WorkPositionKryptonTextBox
        '
        Me.WorkPositionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "WorkPosition", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkPositionKryptonTextBox.Location = New System.Drawing.Point(234, 186)
        Me.WorkPositionKryptonTextBox.Name = "WorkPositionKryptonTextBox"
        Me.WorkPositionKryptonTextBox.Size = New System.Drawing.Size(562, 23)
        Me.WorkPositionKryptonTextBox.TabIndex = 5
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(234, 351)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(562, 23)
        Me.NotesKryptonTextBox.TabIndex = 9
        '
        'ReferenceKryptonTextBox
        '
        Me.ReferenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "Reference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReferenceKryptonTextBox.Location = New System.Drawing.Point(234, 296)
        Me.ReferenceKryptonTextBox.Name = "ReferenceKryptonTextBox"
        Me.ReferenceKryptonTextBox.Size = New System.Drawing.Size(562, 23)
        Me.ReferenceKryptonTextBox.TabIndex = 8
        '
        'ToDateKryptonTextBox
        '
        Me.ToDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "ToDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToDateKryptonTextBox.Location = New System.Drawing.Point(696, 108)
        Me.ToDateKryptonTextBox.Name = "ToDateKryptonTextBox"
        Me.ToDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToDateKryptonTextBox.TabIndex = 3
        Me.ToDateKryptonTextBox.Tag = ""
        '
        'FromDateKryptonTextBox
        '
        Me.FromDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ECVBindingSource, "FromDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromDateKryptonTextBox.Location = New System.Drawing.Point(234, 108)
        Me.FromDateKryptonTextBox.Name = "FromDateKryptonTextBox"
        Me.FromDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.FromDateKryptonTextBox.TabIndex = 2
        Me.FromDateKryptonTextBox.Tag = ""
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.PageNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(203, 11)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(261, 39)
        Me.readonly1.TabIndex = 0
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.FromDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(334, 108)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 169
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ToDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(796, 108)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 169
        Me.CalendarLink2.TabStop = False
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(360, 59)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 172
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(128, 351)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(86, 70)
        Me.TextBox1.TabIndex = 173
        '
        'ECVUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ECVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
