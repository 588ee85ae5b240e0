Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TPHUI

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PresetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WloLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmpCriteriaLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.TPHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PresetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WloKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.TPHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.EmpCriteriaLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.WloLabel)
        Me.WP.Controls.Add(Me.WloKryptonTextBox)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.DagLabel)
        Me.WP.Controls.Add(Me.DagKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.PresetCodeLabel)
        Me.WP.Size = New System.Drawing.Size(700, 416)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(702, 498)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PresetCodeLabel
        '
        Me.PresetCodeLabel.AutoSize = True
        Me.PresetCodeLabel.Location = New System.Drawing.Point(22, 37)
        Me.PresetCodeLabel.Name = "PresetCodeLabel"
        Me.PresetCodeLabel.Size = New System.Drawing.Size(73, 19)
        Me.PresetCodeLabel.TabIndex = 0
        Me.PresetCodeLabel.Text = "Preset Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(22, 93)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'DagLabel
        '
        Me.DagLabel.AutoSize = True
        Me.DagLabel.Location = New System.Drawing.Point(22, 177)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(33, 19)
        Me.DagLabel.TabIndex = 4
        Me.DagLabel.Text = "Dag:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(22, 121)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(117, 19)
        Me.SuspendLabel.TabIndex = 6
        Me.SuspendLabel.Text = "Suspend:"
        '
        'WloLabel
        '
        Me.WloLabel.AutoSize = True
        Me.WloLabel.Location = New System.Drawing.Point(22, 227)
        Me.WloLabel.Name = "WloLabel"
        Me.WloLabel.Size = New System.Drawing.Size(33, 19)
        Me.WloLabel.TabIndex = 8
        Me.WloLabel.Text = "Wlo:"
        '
        'EmpCriteriaLabel
        '
        Me.EmpCriteriaLabel.AutoSize = True
        Me.EmpCriteriaLabel.Location = New System.Drawing.Point(22, 255)
        Me.EmpCriteriaLabel.Name = "EmpCriteriaLabel"
        Me.EmpCriteriaLabel.Size = New System.Drawing.Size(99, 19)
        Me.EmpCriteriaLabel.TabIndex = 10
        Me.EmpCriteriaLabel.Text = "EMP Filter Criteria"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(366, 180)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 160
        Me.KryptonLabel10.Text = "..."
        '
        'TPHBindingSource
        '
        Me.TPHBindingSource.DataSource = GetType(velvatix.BO.HR.TPH)
        '
        'PresetCodeKryptonTextBox
        '
        Me.PresetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPHBindingSource, "PresetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PresetCodeKryptonTextBox.Location = New System.Drawing.Point(14, 11)
        Me.PresetCodeKryptonTextBox.Name = "PresetCodeKryptonTextBox"
        Me.PresetCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PresetCodeKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPHBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(232, 93)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(430, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPHBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(232, 177)
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 3
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPHBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(232, 121)
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(44, 22)
        Me.SuspendKryptonTextBox.TabIndex = 2
        '
        'WloKryptonTextBox
        '
        Me.WloKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPHBindingSource, "Wlo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WloKryptonTextBox.Location = New System.Drawing.Point(232, 227)
        Me.WloKryptonTextBox.Name = "WloKryptonTextBox"
        Me.WloKryptonTextBox.Size = New System.Drawing.Size(430, 22)
        Me.WloKryptonTextBox.TabIndex = 4
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPHBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(232, 255)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(430, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.PresetCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(218, 26)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(166, 41)
        Me.key.TabIndex = 0
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "DA"
        Me.QueryLink11.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(339, 177)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 161
        '
        'TPHUI
        '
        Me.Size = New System.Drawing.Size(702, 498)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.TPHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PresetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TPHBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WloKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpCriteriaLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WloLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PresetCodeLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
