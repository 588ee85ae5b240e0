Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EASUI
    Inherits UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReceivingDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReturnDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.EASBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.LineIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReceivingDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReturnDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EASBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.ReturnDateLabel)
        Me.WP.Controls.Add(Me.ReturnDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ReceivingDateLabel)
        Me.WP.Controls.Add(Me.ReceivingDateKryptonTextBox)
        Me.WP.Controls.Add(Me.AssetNameKryptonTextBox)
        Me.WP.Controls.Add(Me.AssetCodeLabel)
        Me.WP.Controls.Add(Me.AssetCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.LineIdLabel)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineIdLabel
        '
        Me.LineIdLabel.Location = New System.Drawing.Point(24, 31)
        Me.LineIdLabel.Name = "LineIdLabel"
        Me.LineIdLabel.Size = New System.Drawing.Size(181, 20)
        Me.LineIdLabel.TabIndex = 0
        Me.LineIdLabel.Text = "Line Id:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(24, 78)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(181, 20)
        Me.EmplCodeLabel.TabIndex = 2
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'AssetCodeLabel
        '
        Me.AssetCodeLabel.Location = New System.Drawing.Point(24, 128)
        Me.AssetCodeLabel.Name = "AssetCodeLabel"
        Me.AssetCodeLabel.Size = New System.Drawing.Size(181, 20)
        Me.AssetCodeLabel.TabIndex = 4
        Me.AssetCodeLabel.Text = "Asset Code:"
        '
        'ReceivingDateLabel
        '
        Me.ReceivingDateLabel.Location = New System.Drawing.Point(24, 173)
        Me.ReceivingDateLabel.Name = "ReceivingDateLabel"
        Me.ReceivingDateLabel.Size = New System.Drawing.Size(181, 20)
        Me.ReceivingDateLabel.TabIndex = 7
        Me.ReceivingDateLabel.Text = "Receiving Date:"
        '
        'ReturnDateLabel
        '
        Me.ReturnDateLabel.Location = New System.Drawing.Point(24, 218)
        Me.ReturnDateLabel.Name = "ReturnDateLabel"
        Me.ReturnDateLabel.Size = New System.Drawing.Size(181, 20)
        Me.ReturnDateLabel.TabIndex = 9
        Me.ReturnDateLabel.Text = "Return Date:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(24, 271)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(181, 20)
        Me.NotesLabel.TabIndex = 11
        Me.NotesLabel.Text = "Notes:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(353, 81)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(294, 20)
        Me.KryptonLabel12.TabIndex = 172
        Me.KryptonLabel12.Text = "..."
        '
        'EASBindingSource
        '
        Me.EASBindingSource.DataSource = GetType(velvatix.BO.HR.EAS)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.EASBindingSource, True)
        '
        'LineIdKryptonTextBox
        '
        Me.LineIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EASBindingSource, "LineId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineIdKryptonTextBox.Location = New System.Drawing.Point(11, 11)
        Me.LineIdKryptonTextBox.Name = "LineIdKryptonTextBox"
        Me.LineIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LineIdKryptonTextBox.TabIndex = 0
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EASBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(224, 78)
        Me.EmplCodeKryptonTextBox.MaxLength = 15
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'AssetCodeKryptonTextBox
        '
        Me.AssetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EASBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeKryptonTextBox.Location = New System.Drawing.Point(224, 128)
        Me.AssetCodeKryptonTextBox.MaxLength = 15
        Me.AssetCodeKryptonTextBox.Name = "AssetCodeKryptonTextBox"
        Me.AssetCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AssetCodeKryptonTextBox.TabIndex = 2
        '
        'AssetNameKryptonTextBox
        '
        Me.AssetNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EASBindingSource, "AssetName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetNameKryptonTextBox.Location = New System.Drawing.Point(360, 128)
        Me.AssetNameKryptonTextBox.Name = "AssetNameKryptonTextBox"
        Me.AssetNameKryptonTextBox.Size = New System.Drawing.Size(385, 23)
        Me.AssetNameKryptonTextBox.TabIndex = 3
        '
        'ReceivingDateKryptonTextBox
        '
        Me.ReceivingDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EASBindingSource, "ReceivingDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReceivingDateKryptonTextBox.Location = New System.Drawing.Point(224, 173)
        Me.ReceivingDateKryptonTextBox.Name = "ReceivingDateKryptonTextBox"
        Me.ReceivingDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ReceivingDateKryptonTextBox.TabIndex = 4
        Me.ReceivingDateKryptonTextBox.Tag = ""
        '
        'ReturnDateKryptonTextBox
        '
        Me.ReturnDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EASBindingSource, "ReturnDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReturnDateKryptonTextBox.Location = New System.Drawing.Point(224, 218)
        Me.ReturnDateKryptonTextBox.Name = "ReturnDateKryptonTextBox"
        Me.ReturnDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ReturnDateKryptonTextBox.TabIndex = 5
        Me.ReturnDateKryptonTextBox.Tag = ""
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EASBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(224, 271)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(551, 23)
        Me.NotesKryptonTextBox.TabIndex = 6
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.LineIdKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(213, 20)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(181, 45)
        Me.readonly1.TabIndex = 0
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ReturnDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(324, 218)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 171
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.ReceivingDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(324, 173)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 170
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
        Me.QueryLink7.Location = New System.Drawing.Point(326, 78)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 173
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "AR"
        Me.QueryLink1.LinkTextBox = Me.AssetCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(326, 128)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 173
        '
        'EASUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EASBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LineIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EASBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReturnDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReceivingDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReturnDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReceivingDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineIdLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
