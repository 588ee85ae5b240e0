<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UDParamDialog
    Inherits Gizmox.WebGUI.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel
        Me.labParameterType = New Gizmox.WebGUI.Forms.Label
        Me.labParameterCode = New Gizmox.WebGUI.Forms.Label
        Me.labLookup = New Gizmox.WebGUI.Forms.Label
        Me.ParameterCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.LookupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button
        Me.btnSave = New Gizmox.WebGUI.Forms.Button
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.ParameterTypeTextbox = New Gizmox.WebGUI.Forms.ComboBox
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(26, 65)
        Me.DescriptnLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(83, 20)
        Me.DescriptnLabel.TabIndex = 40
        Me.DescriptnLabel.Text = "Description"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.ParameterTypeTextbox)
        Me.KryptonPanel.Controls.Add(Me.labParameterType)
        Me.KryptonPanel.Controls.Add(Me.labParameterCode)
        Me.KryptonPanel.Controls.Add(Me.labLookup)
        Me.KryptonPanel.Controls.Add(Me.DescriptnLabel)
        Me.KryptonPanel.Controls.Add(Me.ParameterCodeKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.LookupKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.btnCancel)
        Me.KryptonPanel.Controls.Add(Me.btnSave)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(686, 240)
        Me.KryptonPanel.TabIndex = 0
        '
        'labParameterType
        '
        Me.labParameterType.Location = New System.Drawing.Point(24, 95)
        Me.labParameterType.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labParameterType.Name = "lbParameterType"
        Me.labParameterType.Size = New System.Drawing.Size(114, 20)
        Me.labParameterType.TabIndex = 40
        Me.labParameterType.Text = "Parameter Type"
        '
        'labParameterCode
        '
        Me.labParameterCode.Location = New System.Drawing.Point(26, 34)
        Me.labParameterCode.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labParameterCode.Name = "lbParameterCode"
        Me.labParameterCode.Size = New System.Drawing.Size(117, 20)
        Me.labParameterCode.TabIndex = 40
        Me.labParameterCode.Text = "Parameter Code"
        '
        'labLookup
        '
        Me.labLookup.Location = New System.Drawing.Point(26, 124)
        Me.labLookup.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labLookup.Name = "lbLookup"
        Me.labLookup.Size = New System.Drawing.Size(82, 20)
        Me.labLookup.TabIndex = 40
        Me.labLookup.Text = "Lookup"
        '
        'ParameterCodeKryptonTextBox
        '
        Me.ParameterCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ParameterCodeKryptonTextBox.Location = New System.Drawing.Point(254, 34)
        Me.ParameterCodeKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ParameterCodeKryptonTextBox.MaxLength = 80
        Me.ParameterCodeKryptonTextBox.Name = "ParameterCodeKryptonTextBox"
        Me.ParameterCodeKryptonTextBox.Size = New System.Drawing.Size(413, 23)
        Me.ParameterCodeKryptonTextBox.TabIndex = 0
        Me.ParameterCodeKryptonTextBox.WordWrap = False
        '
        'LookupKryptonTextBox
        '
        Me.LookupKryptonTextBox.Location = New System.Drawing.Point(254, 125)
        Me.LookupKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.LookupKryptonTextBox.MaxLength = 15
        Me.LookupKryptonTextBox.Name = "LookupKryptonTextBox"
        Me.LookupKryptonTextBox.Size = New System.Drawing.Size(203, 23)
        Me.LookupKryptonTextBox.TabIndex = 3
        Me.LookupKryptonTextBox.WordWrap = False
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(254, 65)
        Me.DescriptnKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DescriptnKryptonTextBox.MaxLength = 50
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(413, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        Me.DescriptnKryptonTextBox.WordWrap = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(298, 188)
        Me.btnCancel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(173, 39)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.btnSave.DialogResult = Gizmox.WebGUI.Forms.DialogResult.None
        Me.btnSave.Location = New System.Drawing.Point(500, 188)
        Me.btnSave.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(173, 39)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ParameterTypeTextbox
        '
        Me.ParameterTypeTextbox.DropDownWidth = 203
        Me.ParameterTypeTextbox.FormattingEnabled = False
        Me.ParameterTypeTextbox.Items.AddRange(New Object() {"Text", "Date", "Period"})
        Me.ParameterTypeTextbox.Location = New System.Drawing.Point(254, 95)
        Me.ParameterTypeTextbox.Name = "ParameterTypeTextbox"
        Me.ParameterTypeTextbox.Size = New System.Drawing.Size(203, 23)
        Me.ParameterTypeTextbox.TabIndex = 41
        Me.ParameterTypeTextbox.Text = "Text"
        '
        'UDParamDialog
        '
        Me.ClientSize = New System.Drawing.Size(686, 240)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Name = "UDParamDialog"
        Me.Text = "User Defined Parameter"
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labParameterType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labParameterCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labLookup As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ParameterCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
    Friend WithEvents ParameterTypeTextbox As Gizmox.WebGUI.Forms.ComboBox


End Class
