Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EPDUI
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.EphIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SourceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TargetFieldLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EPDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.EphIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SourceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TargetKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.lnkEphId = New velvatix.UI.QueryLink()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.TargetLink = New velvatix.UI.QueryLink()
        Me.SourceLink = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EPDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.SourceLink)
        Me.WP.Controls.Add(Me.TargetLink)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.TargetFieldLabel)
        Me.WP.Controls.Add(Me.TargetKryptonTextBox)
        Me.WP.Controls.Add(Me.SourceLabel)
        Me.WP.Controls.Add(Me.SourceKryptonTextBox)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Controls.Add(Me.EphIdLabel)
        Me.WP.Size = New System.Drawing.Size(788, 187)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(790, 269)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'EphIdLabel
        '
        Me.EphIdLabel.AutoSize = True
        Me.EphIdLabel.Location = New System.Drawing.Point(19, 20)
        Me.EphIdLabel.Name = "EphIdLabel"
        Me.EphIdLabel.Size = New System.Drawing.Size(44, 19)
        Me.EphIdLabel.TabIndex = 0
        Me.EphIdLabel.Text = "Eph Id:"
        '
        'LineNoLabel
        '
        Me.LineNoLabel.AutoSize = True
        Me.LineNoLabel.Location = New System.Drawing.Point(19, 57)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 2
        Me.LineNoLabel.Text = "Line No:"
        '
        'SourceLabel
        '
        Me.SourceLabel.AutoSize = True
        Me.SourceLabel.Location = New System.Drawing.Point(19, 121)
        Me.SourceLabel.Name = "SourceLabel"
        Me.SourceLabel.Size = New System.Drawing.Size(47, 19)
        Me.SourceLabel.TabIndex = 4
        Me.SourceLabel.Text = "Source:"
        '
        'TargetFieldLabel
        '
        Me.TargetFieldLabel.AutoSize = True
        Me.TargetFieldLabel.Location = New System.Drawing.Point(19, 93)
        Me.TargetFieldLabel.Name = "TargetFieldLabel"
        Me.TargetFieldLabel.Size = New System.Drawing.Size(45, 19)
        Me.TargetFieldLabel.TabIndex = 6
        Me.TargetFieldLabel.Text = "Target:"
        '
        'EPDBindingSource
        '
        Me.EPDBindingSource.DataSource = GetType(velvatix.BO.HR.EPD)
        '
        'EphIdKryptonTextBox
        '
        Me.EphIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPDBindingSource, "EphId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EphIdKryptonTextBox.Location = New System.Drawing.Point(13, 9)
        Me.EphIdKryptonTextBox.Name = "EphIdKryptonTextBox"
        Me.EphIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EphIdKryptonTextBox.TabIndex = 1
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPDBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(13, 46)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 3
        '
        'SourceKryptonTextBox
        '
        Me.SourceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPDBindingSource, "Source", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SourceKryptonTextBox.Location = New System.Drawing.Point(228, 121)
        Me.SourceKryptonTextBox.Name = "SourceKryptonTextBox"
        Me.SourceKryptonTextBox.Size = New System.Drawing.Size(475, 22)
        Me.SourceKryptonTextBox.TabIndex = 5
        '
        'TargetKryptonTextBox
        '
        Me.TargetKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPDBindingSource, "Target", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TargetKryptonTextBox.Location = New System.Drawing.Point(228, 93)
        Me.TargetKryptonTextBox.Name = "TargetKryptonTextBox"
        Me.TargetKryptonTextBox.Size = New System.Drawing.Size(273, 22)
        Me.TargetKryptonTextBox.TabIndex = 7
        '
        'key
        '
        Me.key.Controls.Add(Me.lnkEphId)
        Me.key.Controls.Add(Me.KryptonLabel13)
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Controls.Add(Me.EphIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(215, 11)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(488, 76)
        Me.key.TabIndex = 8
        '
        'lnkEphId
        '
        Me.lnkEphId.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkEphId.BackColor = System.Drawing.Color.Transparent
        Me.lnkEphId.DescriptionLabel = Me.KryptonLabel13
        Me.lnkEphId.LinkLabel = Nothing
        Me.lnkEphId.LinkSourceCode = "EPH"
        Me.lnkEphId.LinkTextBox = Me.EphIdKryptonTextBox
        Me.lnkEphId.Location = New System.Drawing.Point(120, 8)
        Me.lnkEphId.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkEphId.Name = "lnkEphId"
        Me.lnkEphId.Prompt = ""
        Me.lnkEphId.Size = New System.Drawing.Size(27, 23)
        Me.lnkEphId.TabIndex = 176
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(141, 11)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel13.TabIndex = 175
        Me.KryptonLabel13.Text = "..."
        '
        'TargetLink
        '
        Me.TargetLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TargetLink.BackColor = System.Drawing.Color.Transparent
        Me.TargetLink.DescriptionLabel = Nothing
        Me.TargetLink.LinkLabel = Nothing
        Me.TargetLink.LinkSourceCode = "00"
        Me.TargetLink.LinkTextBox = Me.TargetKryptonTextBox
        Me.TargetLink.Location = New System.Drawing.Point(508, 94)
        Me.TargetLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TargetLink.Name = "TargetLink"
        Me.TargetLink.Prompt = ""
        Me.TargetLink.Size = New System.Drawing.Size(27, 23)
        Me.TargetLink.TabIndex = 177
        '
        'SourceLink
        '
        Me.SourceLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SourceLink.BackColor = System.Drawing.Color.Transparent
        Me.SourceLink.DescriptionLabel = Nothing
        Me.SourceLink.LinkLabel = Nothing
        Me.SourceLink.LinkSourceCode = "00"
        Me.SourceLink.LinkTextBox = Me.SourceKryptonTextBox
        Me.SourceLink.Location = New System.Drawing.Point(710, 120)
        Me.SourceLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.SourceLink.Name = "SourceLink"
        Me.SourceLink.Prompt = ""
        Me.SourceLink.Size = New System.Drawing.Size(27, 23)
        Me.SourceLink.TabIndex = 177
        '
        'EPDUI
        '
        Me.Size = New System.Drawing.Size(790, 269)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EPDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents EphIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EPDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TargetKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SourceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkEphId As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SourceLink As velvatix.UI.QueryLink
    Friend WithEvents TargetLink As velvatix.UI.QueryLink
    Friend WithEvents TargetFieldLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SourceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EphIdLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
