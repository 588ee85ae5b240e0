Imports Gizmox.WebGUI.Forms
Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IVDUI
    Inherits velvatix.UI.UIGenPart

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ItvNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IvDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.RoundNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InterviewerLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Result1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Result2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Result3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Result4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Result5Label = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.IVDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItvNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItvDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RoundNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InterviewerKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Result1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Comments1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Result2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Comments2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Result3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Comments3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Result4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Comments4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Result5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Comments5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink5 = New velvatix.UI.CalendarLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.IVDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.CalendarLink5)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.Comments5KryptonTextBox)
        Me.WP.Controls.Add(Me.Result5Label)
        Me.WP.Controls.Add(Me.Result5KryptonTextBox)
        Me.WP.Controls.Add(Me.Comments4KryptonTextBox)
        Me.WP.Controls.Add(Me.Result4Label)
        Me.WP.Controls.Add(Me.Result4KryptonTextBox)
        Me.WP.Controls.Add(Me.Comments3KryptonTextBox)
        Me.WP.Controls.Add(Me.Result3Label)
        Me.WP.Controls.Add(Me.Result3KryptonTextBox)
        Me.WP.Controls.Add(Me.Comments2KryptonTextBox)
        Me.WP.Controls.Add(Me.Result2Label)
        Me.WP.Controls.Add(Me.Result2KryptonTextBox)
        Me.WP.Controls.Add(Me.Comments1KryptonTextBox)
        Me.WP.Controls.Add(Me.Result1Label)
        Me.WP.Controls.Add(Me.Result1KryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.InterviewerLabel)
        Me.WP.Controls.Add(Me.InterviewerKryptonTextBox)
        Me.WP.Controls.Add(Me.RoundNoLabel)
        Me.WP.Controls.Add(Me.RoundNoKryptonTextBox)
        Me.WP.Controls.Add(Me.IvDateLabel)
        Me.WP.Controls.Add(Me.ItvDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ItvNoLabel)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Size = New System.Drawing.Size(876, 465)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(878, 551)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNoLabel
        '
        Me.LineNoLabel.Location = New System.Drawing.Point(23, 34)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 0
        Me.LineNoLabel.Text = "Line No:"
        '
        'ItvNoLabel
        '
        Me.ItvNoLabel.Location = New System.Drawing.Point(625, 31)
        Me.ItvNoLabel.Name = "ItvNoLabel"
        Me.ItvNoLabel.Size = New System.Drawing.Size(43, 19)
        Me.ItvNoLabel.TabIndex = 2
        Me.ItvNoLabel.Text = "Itv No:"
        '
        'IvDateLabel
        '
        Me.IvDateLabel.Location = New System.Drawing.Point(23, 99)
        Me.IvDateLabel.Name = "IvDateLabel"
        Me.IvDateLabel.Size = New System.Drawing.Size(51, 19)
        Me.IvDateLabel.TabIndex = 4
        Me.IvDateLabel.Text = "Itv Date:"
        '
        'RoundNoLabel
        '
        Me.RoundNoLabel.Location = New System.Drawing.Point(23, 71)
        Me.RoundNoLabel.Name = "RoundNoLabel"
        Me.RoundNoLabel.Size = New System.Drawing.Size(64, 19)
        Me.RoundNoLabel.TabIndex = 6
        Me.RoundNoLabel.Text = "Round No:"
        '
        'InterviewerLabel
        '
        Me.InterviewerLabel.Location = New System.Drawing.Point(23, 130)
        Me.InterviewerLabel.Name = "InterviewerLabel"
        Me.InterviewerLabel.Size = New System.Drawing.Size(68, 19)
        Me.InterviewerLabel.TabIndex = 8
        Me.InterviewerLabel.Text = "Interviewer:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(23, 159)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 10
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'Result1Label
        '
        Me.Result1Label.Location = New System.Drawing.Point(23, 201)
        Me.Result1Label.Name = "Result1Label"
        Me.Result1Label.Size = New System.Drawing.Size(49, 19)
        Me.Result1Label.TabIndex = 12
        Me.Result1Label.Text = "Result1:"
        '
        'Result2Label
        '
        Me.Result2Label.Location = New System.Drawing.Point(23, 229)
        Me.Result2Label.Name = "Result2Label"
        Me.Result2Label.Size = New System.Drawing.Size(49, 19)
        Me.Result2Label.TabIndex = 16
        Me.Result2Label.Text = "Result2:"
        '
        'Result3Label
        '
        Me.Result3Label.Location = New System.Drawing.Point(23, 257)
        Me.Result3Label.Name = "Result3Label"
        Me.Result3Label.Size = New System.Drawing.Size(49, 19)
        Me.Result3Label.TabIndex = 20
        Me.Result3Label.Text = "Result3:"
        '
        'Result4Label
        '
        Me.Result4Label.Location = New System.Drawing.Point(23, 285)
        Me.Result4Label.Name = "Result4Label"
        Me.Result4Label.Size = New System.Drawing.Size(49, 19)
        Me.Result4Label.TabIndex = 24
        Me.Result4Label.Text = "Result4:"
        '
        'Result5Label
        '
        Me.Result5Label.Location = New System.Drawing.Point(23, 313)
        Me.Result5Label.Name = "Result5Label"
        Me.Result5Label.Size = New System.Drawing.Size(49, 19)
        Me.Result5Label.TabIndex = 28
        Me.Result5Label.Text = "Result5:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(23, 350)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 32
        Me.NotesLabel.Text = "Notes:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(376, 129)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 205
        Me.KryptonLabel1.Text = "..."
        '
        'IVDBindingSource
        '
        Me.IVDBindingSource.DataSource = GetType(velvatix.BO.HR.IVD)
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(21, 7)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 1
        '
        'ItvNoKryptonTextBox
        '
        Me.ItvNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "ItvNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItvNoKryptonTextBox.Location = New System.Drawing.Point(13, 10)
        Me.ItvNoKryptonTextBox.Name = "ItvNoKryptonTextBox"
        Me.ItvNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ItvNoKryptonTextBox.TabIndex = 3
        '
        'ItvDateKryptonTextBox
        '
        Me.ItvDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "ItvDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItvDateKryptonTextBox.Location = New System.Drawing.Point(198, 99)
        Me.ItvDateKryptonTextBox.Name = "ItvDateKryptonTextBox"
        Me.ItvDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ItvDateKryptonTextBox.TabIndex = 3
        Me.ItvDateKryptonTextBox.Tag = ""
        '
        'RoundNoKryptonTextBox
        '
        Me.RoundNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "RoundNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RoundNoKryptonTextBox.Location = New System.Drawing.Point(198, 71)
        Me.RoundNoKryptonTextBox.Name = "RoundNoKryptonTextBox"
        Me.RoundNoKryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.RoundNoKryptonTextBox.TabIndex = 2
        '
        'InterviewerKryptonTextBox
        '
        Me.InterviewerKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Interviewer", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InterviewerKryptonTextBox.Location = New System.Drawing.Point(198, 127)
        Me.InterviewerKryptonTextBox.Name = "InterviewerKryptonTextBox"
        Me.InterviewerKryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.InterviewerKryptonTextBox.TabIndex = 4
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(198, 156)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(657, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 5
        '
        'Result1KryptonTextBox
        '
        Me.Result1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Result1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Result1KryptonTextBox.Location = New System.Drawing.Point(198, 201)
        Me.Result1KryptonTextBox.Name = "Result1KryptonTextBox"
        Me.Result1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Result1KryptonTextBox.TabIndex = 6
        '
        'Comments1KryptonTextBox
        '
        Me.Comments1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Comments1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Comments1KryptonTextBox.Location = New System.Drawing.Point(304, 201)
        Me.Comments1KryptonTextBox.Name = "Comments1KryptonTextBox"
        Me.Comments1KryptonTextBox.Size = New System.Drawing.Size(551, 22)
        Me.Comments1KryptonTextBox.TabIndex = 7
        '
        'Result2KryptonTextBox
        '
        Me.Result2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Result2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Result2KryptonTextBox.Location = New System.Drawing.Point(198, 229)
        Me.Result2KryptonTextBox.Name = "Result2KryptonTextBox"
        Me.Result2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Result2KryptonTextBox.TabIndex = 8
        '
        'Comments2KryptonTextBox
        '
        Me.Comments2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Comments2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Comments2KryptonTextBox.Location = New System.Drawing.Point(304, 229)
        Me.Comments2KryptonTextBox.Name = "Comments2KryptonTextBox"
        Me.Comments2KryptonTextBox.Size = New System.Drawing.Size(551, 22)
        Me.Comments2KryptonTextBox.TabIndex = 9
        '
        'Result3KryptonTextBox
        '
        Me.Result3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Result3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Result3KryptonTextBox.Location = New System.Drawing.Point(198, 257)
        Me.Result3KryptonTextBox.Name = "Result3KryptonTextBox"
        Me.Result3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Result3KryptonTextBox.TabIndex = 10
        '
        'Comments3KryptonTextBox
        '
        Me.Comments3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Comments3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Comments3KryptonTextBox.Location = New System.Drawing.Point(304, 257)
        Me.Comments3KryptonTextBox.Name = "Comments3KryptonTextBox"
        Me.Comments3KryptonTextBox.Size = New System.Drawing.Size(551, 22)
        Me.Comments3KryptonTextBox.TabIndex = 11
        '
        'Result4KryptonTextBox
        '
        Me.Result4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Result4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Result4KryptonTextBox.Location = New System.Drawing.Point(198, 285)
        Me.Result4KryptonTextBox.Name = "Result4KryptonTextBox"
        Me.Result4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Result4KryptonTextBox.TabIndex = 12
        '
        'Comments4KryptonTextBox
        '
        Me.Comments4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Comments4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Comments4KryptonTextBox.Location = New System.Drawing.Point(304, 285)
        Me.Comments4KryptonTextBox.Name = "Comments4KryptonTextBox"
        Me.Comments4KryptonTextBox.Size = New System.Drawing.Size(551, 22)
        Me.Comments4KryptonTextBox.TabIndex = 13
        '
        'Result5KryptonTextBox
        '
        Me.Result5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Result5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Result5KryptonTextBox.Location = New System.Drawing.Point(198, 313)
        Me.Result5KryptonTextBox.Name = "Result5KryptonTextBox"
        Me.Result5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Result5KryptonTextBox.TabIndex = 14
        '
        'Comments5KryptonTextBox
        '
        Me.Comments5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Comments5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Comments5KryptonTextBox.Location = New System.Drawing.Point(304, 313)
        Me.Comments5KryptonTextBox.Name = "Comments5KryptonTextBox"
        Me.Comments5KryptonTextBox.Size = New System.Drawing.Size(551, 22)
        Me.Comments5KryptonTextBox.TabIndex = 15
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IVDBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(198, 350)
        Me.NotesKryptonTextBox.Multiline = True
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(657, 98)
        Me.NotesKryptonTextBox.TabIndex = 16
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(177, 23)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(145, 42)
        Me.key.TabIndex = 0
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.ItvNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(733, 21)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(128, 44)
        Me.readonly1.TabIndex = 1
        '
        'CalendarLink5
        '
        Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink5.DateTextBox = Me.ItvDateKryptonTextBox
        Me.CalendarLink5.LinkLabel = Me.IvDateLabel
        Me.CalendarLink5.Location = New System.Drawing.Point(298, 99)
        Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink5.Name = "CalendarLink5"
        Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink5.TabIndex = 203
        Me.CalendarLink5.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.InterviewerKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(354, 126)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 206
        '
        'IVDUI
        '
        Me.Size = New System.Drawing.Size(878, 551)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.IVDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IVDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents Comments5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Result5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Comments4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Result4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Comments3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Result3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Comments2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Result2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Comments1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Result1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InterviewerKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RoundNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItvDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItvNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink5 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IvDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Result5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Result4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Result3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Result2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Result1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InterviewerLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RoundNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItvNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
