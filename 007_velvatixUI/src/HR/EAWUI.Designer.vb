Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EAWUI
    Inherits UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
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
        Me.WloIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MvmntDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EffectiveDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExpiryDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ConcurrentLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EAWBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WloIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReferenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MvmntDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EffectiveDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpiryDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.ConcurrentKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EAWBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ConcurrentKryptonCheckBox)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.ExpiryDateLabel)
        Me.WP.Controls.Add(Me.ExpiryDateKryptonTextBox)
        Me.WP.Controls.Add(Me.EffectiveDateLabel)
        Me.WP.Controls.Add(Me.EffectiveDateKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.MvmntDateLabel)
        Me.WP.Controls.Add(Me.MvmntDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ReferenceLabel)
        Me.WP.Controls.Add(Me.ReferenceKryptonTextBox)
        Me.WP.Controls.Add(Me.ConcurrentLabel)
        Me.WP.Controls.Add(Me.WloIdLabel)
        Me.WP.Controls.Add(Me.WloIdKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.LineIdLabel)
        Me.WP.Size = New System.Drawing.Size(974, 458)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(976, 540)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineIdLabel
        '
        Me.LineIdLabel.AutoSize = True
        Me.LineIdLabel.Location = New System.Drawing.Point(18, 19)
        Me.LineIdLabel.Name = "LineIdLabel"
        Me.LineIdLabel.Size = New System.Drawing.Size(46, 19)
        Me.LineIdLabel.TabIndex = 0
        Me.LineIdLabel.Text = "Line Id:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.AutoSize = True
        Me.EmplCodeLabel.Location = New System.Drawing.Point(18, 82)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EmplCodeLabel.TabIndex = 2
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'WloIdLabel
        '
        Me.WloIdLabel.AutoSize = True
        Me.WloIdLabel.Location = New System.Drawing.Point(547, 79)
        Me.WloIdLabel.Name = "WloIdLabel"
        Me.WloIdLabel.Size = New System.Drawing.Size(45, 19)
        Me.WloIdLabel.TabIndex = 4
        Me.WloIdLabel.Text = "Wlo Id:"
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Location = New System.Drawing.Point(18, 263)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(62, 19)
        Me.ReferenceLabel.TabIndex = 6
        Me.ReferenceLabel.Text = "Reference:"
        '
        'MvmntDateLabel
        '
        Me.MvmntDateLabel.AutoSize = True
        Me.MvmntDateLabel.Location = New System.Drawing.Point(18, 190)
        Me.MvmntDateLabel.Name = "MvmntDateLabel"
        Me.MvmntDateLabel.Size = New System.Drawing.Size(75, 19)
        Me.MvmntDateLabel.TabIndex = 8
        Me.MvmntDateLabel.Text = "Mvmnt Date:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(18, 291)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 10
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'EffectiveDateLabel
        '
        Me.EffectiveDateLabel.AutoSize = True
        Me.EffectiveDateLabel.Location = New System.Drawing.Point(547, 187)
        Me.EffectiveDateLabel.Name = "EffectiveDateLabel"
        Me.EffectiveDateLabel.Size = New System.Drawing.Size(81, 19)
        Me.EffectiveDateLabel.TabIndex = 12
        Me.EffectiveDateLabel.Text = "Effective Date:"
        '
        'ExpiryDateLabel
        '
        Me.ExpiryDateLabel.AutoSize = True
        Me.ExpiryDateLabel.Location = New System.Drawing.Point(547, 215)
        Me.ExpiryDateLabel.Name = "ExpiryDateLabel"
        Me.ExpiryDateLabel.Size = New System.Drawing.Size(69, 19)
        Me.ExpiryDateLabel.TabIndex = 14
        Me.ExpiryDateLabel.Text = "Expiry Date:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(18, 120)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(110, 19)
        Me.SuspendLabel.TabIndex = 16
        Me.SuspendLabel.Text = "Suspend:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(343, 82)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(183, 23)
        Me.KryptonLabel12.TabIndex = 166
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(788, 82)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 166
        Me.KryptonLabel1.Text = "..."
        '
        'ConcurrentLabel
        '
        Me.ConcurrentLabel.AutoSize = True
        Me.ConcurrentLabel.Location = New System.Drawing.Point(547, 117)
        Me.ConcurrentLabel.Name = "ConcurrentLabel"
        Me.ConcurrentLabel.Size = New System.Drawing.Size(64, 19)
        Me.ConcurrentLabel.TabIndex = 4
        Me.ConcurrentLabel.Text = "Concurent:"
        '
        'EAWBindingSource
        '
        Me.EAWBindingSource.DataSource = GetType(velvatix.BO.HR.EAW)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.EAWBindingSource, True)
        '
        'LineIdKryptonTextBox
        '
        Me.LineIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "LineId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineIdKryptonTextBox.Location = New System.Drawing.Point(20, 10)
        Me.LineIdKryptonTextBox.Name = "LineIdKryptonTextBox"
        Me.LineIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineIdKryptonTextBox.TabIndex = 1
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(195, 79)
        Me.EmplCodeKryptonTextBox.MaxLength = 15
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(114, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'WloIdKryptonTextBox
        '
        Me.WloIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "WloId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WloIdKryptonTextBox.Location = New System.Drawing.Point(659, 79)
        Me.WloIdKryptonTextBox.MaxLength = 15
        Me.WloIdKryptonTextBox.Name = "WloIdKryptonTextBox"
        Me.WloIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WloIdKryptonTextBox.TabIndex = 2
        '
        'ReferenceKryptonTextBox
        '
        Me.ReferenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "Reference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReferenceKryptonTextBox.Location = New System.Drawing.Point(195, 260)
        Me.ReferenceKryptonTextBox.Name = "ReferenceKryptonTextBox"
        Me.ReferenceKryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.ReferenceKryptonTextBox.TabIndex = 8
        '
        'MvmntDateKryptonTextBox
        '
        Me.MvmntDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "MvmntDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntDateKryptonTextBox.Location = New System.Drawing.Point(195, 187)
        Me.MvmntDateKryptonTextBox.Name = "MvmntDateKryptonTextBox"
        Me.MvmntDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MvmntDateKryptonTextBox.TabIndex = 5
        Me.MvmntDateKryptonTextBox.Tag = ""
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(195, 288)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(564, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 9
        '
        'EffectiveDateKryptonTextBox
        '
        Me.EffectiveDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "EffectiveDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EffectiveDateKryptonTextBox.Location = New System.Drawing.Point(659, 187)
        Me.EffectiveDateKryptonTextBox.Name = "EffectiveDateKryptonTextBox"
        Me.EffectiveDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EffectiveDateKryptonTextBox.TabIndex = 6
        Me.EffectiveDateKryptonTextBox.Tag = ""
        '
        'ExpiryDateKryptonTextBox
        '
        Me.ExpiryDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "ExpiryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExpiryDateKryptonTextBox.Location = New System.Drawing.Point(659, 215)
        Me.ExpiryDateKryptonTextBox.Name = "ExpiryDateKryptonTextBox"
        Me.ExpiryDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExpiryDateKryptonTextBox.TabIndex = 7
        Me.ExpiryDateKryptonTextBox.Tag = ""
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAWBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(195, 117)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.SuspendKryptonTextBox.TabIndex = 3
        '
        'key
        '
        Me.key.Controls.Add(Me.LineIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(175, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(186, 43)
        Me.key.TabIndex = 0
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(316, 79)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 167
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "WLO"
        Me.QueryLink1.LinkTextBox = Me.WloIdKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(766, 79)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 167
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ExpiryDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(759, 215)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 170
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.EffectiveDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(759, 187)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 170
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.MvmntDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(295, 187)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 170
        Me.CalendarLink2.TabStop = False
        '
        'ConcurrentKryptonCheckBox
        '
        Me.ConcurrentKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ConcurrentKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.EAWBindingSource, "Concurrent", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConcurrentKryptonCheckBox.Location = New System.Drawing.Point(659, 117)
        Me.ConcurrentKryptonCheckBox.Name = "ConcurrentKryptonCheckBox"
        Me.ConcurrentKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ConcurrentKryptonCheckBox.TabIndex = 4
        Me.ConcurrentKryptonCheckBox.Text = "_"
        '
        'EAWUI
        '
        Me.Size = New System.Drawing.Size(976, 540)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EAWBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LineIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EAWBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExpiryDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EffectiveDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MvmntDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReferenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WloIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents ConcurrentKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpiryDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EffectiveDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MvmntDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConcurrentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WloIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineIdLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
