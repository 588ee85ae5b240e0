Namespace PB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' Description: Dispose of the component
    ' Called by the control that owns this component.
    ' Parameters:
    '  disposing  - <i>Boolean</i>.  Set to true to release both managed and unmanaged resources; false to release only unmanaged resources.
    ' Returns: 
    ' Remarks: When overriding this member remember to call the base class member to ensure resources get disposed
    ' of properly
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Me.ConvertFromLabel = New Gizmox.WebGUI.Forms.Label
      Me.ConvertToLabel = New Gizmox.WebGUI.Forms.Label
      Me.FactorLabel = New Gizmox.WebGUI.Forms.Label
      Me.ConvertOperatorLabel = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
      Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
      Me.UCBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
      Me.ConvertFromTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.FactorTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.ConvertOperatorTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.key = New Gizmox.WebGUI.Forms.Panel
      Me.QueryLink1 = New QueryLink
      Me.ConvertToTextBox = New Gizmox.WebGUI.Forms.TextBox
      Me.QueryLink2 = New QueryLink
      Me.WP.SuspendLayout()
      Me.Part.SuspendLayout()
      CType(Me.UCBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.key.SuspendLayout()
      Me.SuspendLayout()
      '
      'WP
      '
      Me.WP.Controls.Add(Me.key)
      Me.WP.Controls.Add(Me.ConvertOperatorLabel)
      Me.WP.Controls.Add(Me.ConvertOperatorTextBox)
      Me.WP.Controls.Add(Me.FactorLabel)
      Me.WP.Controls.Add(Me.FactorTextBox)
      Me.WP.Controls.Add(Me.ConvertToLabel)
      Me.WP.Controls.Add(Me.ConvertFromLabel)
      '
      'Part
      '
      Me.Part.Controls.SetChildIndex(Me.WP, 0)
      '
      'ConvertFromLabel
      '
      Me.ConvertFromLabel.AutoSize = True
      Me.ConvertFromLabel.Location = New System.Drawing.Point(47, 79)
      Me.ConvertFromLabel.Name = "ConvertFromLabel"
      Me.ConvertFromLabel.Size = New System.Drawing.Size(103, 20)
      Me.ConvertFromLabel.TabIndex = 0
      Me.ConvertFromLabel.Text = "Convert From:"
      '
      'ConvertToLabel
      '
      Me.ConvertToLabel.AutoSize = True
      Me.ConvertToLabel.Location = New System.Drawing.Point(47, 110)
      Me.ConvertToLabel.Name = "ConvertToLabel"
      Me.ConvertToLabel.Size = New System.Drawing.Size(86, 20)
      Me.ConvertToLabel.TabIndex = 2
      Me.ConvertToLabel.Text = "Convert To:"
      '
      'FactorLabel
      '
      Me.FactorLabel.AutoSize = True
      Me.FactorLabel.Location = New System.Drawing.Point(47, 268)
      Me.FactorLabel.Name = "FactorLabel"
      Me.FactorLabel.Size = New System.Drawing.Size(56, 20)
      Me.FactorLabel.TabIndex = 4
      Me.FactorLabel.Text = "Factor:"
      '
      'ConvertOperatorLabel
      '
      Me.ConvertOperatorLabel.AutoSize = True
      Me.ConvertOperatorLabel.Location = New System.Drawing.Point(47, 229)
      Me.ConvertOperatorLabel.Name = "ConvertOperatorLabel"
      Me.ConvertOperatorLabel.Size = New System.Drawing.Size(162, 20)
      Me.ConvertOperatorLabel.TabIndex = 6
      Me.ConvertOperatorLabel.Text = "Convert Operator:"
      '
      'KryptonLabel1
      '
      Me.KryptonLabel1.Location = New System.Drawing.Point(166, 17)
      Me.KryptonLabel1.Name = "KryptonLabel1"
      Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
      Me.KryptonLabel1.TabIndex = 0
      '
      'KryptonLabel2
      '
      Me.KryptonLabel2.Location = New System.Drawing.Point(166, 48)
      Me.KryptonLabel2.Name = "KryptonLabel2"
      Me.KryptonLabel2.Size = New System.Drawing.Size(23, 20)
      Me.KryptonLabel2.TabIndex = 0
      '
      'UCBindingSource
      '
      Me.UCBindingSource.DataSource = GetType(velvatix.BO.PB.UC)
      '
      'ConvertFromTextBox
      '
      Me.ConvertFromTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UCBindingSource, "ConvertFrom", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ConvertFromTextBox.Location = New System.Drawing.Point(23, 14)
      Me.ConvertFromTextBox.MaxLength = 5
      Me.ConvertFromTextBox.Name = "ConvertFromTextBox"
      Me.ConvertFromTextBox.Size = New System.Drawing.Size(100, 23)
      Me.ConvertFromTextBox.TabIndex = 1
      '
      'FactorTextBox
      '
      Me.FactorTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UCBindingSource, "Factor", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.FactorTextBox.Location = New System.Drawing.Point(295, 267)
      Me.FactorTextBox.Name = "FactorTextBox"
      Me.FactorTextBox.Size = New System.Drawing.Size(176, 23)
      Me.FactorTextBox.TabIndex = 4
      '
      'ConvertOperatorTextBox
      '
      Me.ConvertOperatorTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UCBindingSource, "ConvertOperator", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ConvertOperatorTextBox.Location = New System.Drawing.Point(295, 232)
      Me.ConvertOperatorTextBox.MaxLength = 1
      Me.ConvertOperatorTextBox.Name = "ConvertOperatorTextBox"
      Me.ConvertOperatorTextBox.Size = New System.Drawing.Size(50, 23)
      Me.ConvertOperatorTextBox.TabIndex = 3
      '
      'key
      '
      Me.key.Controls.Add(Me.QueryLink1)
      Me.key.Controls.Add(Me.QueryLink2)
      Me.key.Controls.Add(Me.ConvertToTextBox)
      Me.key.Controls.Add(Me.ConvertFromTextBox)
      Me.key.Controls.Add(Me.KryptonLabel2)
      Me.key.Controls.Add(Me.KryptonLabel1)
      Me.key.Location = New System.Drawing.Point(272, 64)
      Me.key.Name = "key"
      Me.key.Size = New System.Drawing.Size(522, 99)
      Me.key.TabIndex = 0
      '
      'QueryLink1
      '
      Me.QueryLink1.AutoSize = True
      Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
      Me.QueryLink1.DescriptionLabel = Me.KryptonLabel2
      Me.QueryLink1.LinkLabel = Nothing
      Me.QueryLink1.LinkSourceCode = "UC"
      Me.QueryLink1.LinkTextBox = Me.ConvertToTextBox
      Me.QueryLink1.Location = New System.Drawing.Point(130, 47)
      Me.QueryLink1.Name = "QueryLink1"
      Me.QueryLink1.Prompt = ""
      Me.QueryLink1.Size = New System.Drawing.Size(29, 21)
      Me.QueryLink1.TabIndex = 64
      Me.QueryLink1.TabStop = False
      '
      'ConvertToTextBox
      '
      Me.ConvertToTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UCBindingSource, "ConvertTo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
      Me.ConvertToTextBox.Location = New System.Drawing.Point(23, 45)
      Me.ConvertToTextBox.MaxLength = 5
      Me.ConvertToTextBox.Name = "ConvertToTextBox"
      Me.ConvertToTextBox.Size = New System.Drawing.Size(100, 23)
      Me.ConvertToTextBox.TabIndex = 2
      '
      'QueryLink2
      '
      Me.QueryLink2.AutoSize = True
      Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
      Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
      Me.QueryLink2.DescriptionLabel = Me.KryptonLabel1
      Me.QueryLink2.LinkLabel = Nothing
      Me.QueryLink2.LinkSourceCode = "UC"
      Me.QueryLink2.LinkTextBox = Me.ConvertFromTextBox
      Me.QueryLink2.Location = New System.Drawing.Point(130, 16)
      Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
      Me.QueryLink2.Name = "QueryLink2"
      Me.QueryLink2.Prompt = ""
      Me.QueryLink2.Size = New System.Drawing.Size(29, 21)
      Me.QueryLink2.TabIndex = 64
      Me.QueryLink2.TabStop = False
      Me.WP.ResumeLayout(False)
      Me.Part.ResumeLayout(False)
      CType(Me.UCBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
      Me.key.ResumeLayout(False)
      Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ConvertFromTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UCBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents FactorTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvertOperatorTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ConvertToTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents QueryLink2 As QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvertOperatorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FactorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvertToLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvertFromLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
