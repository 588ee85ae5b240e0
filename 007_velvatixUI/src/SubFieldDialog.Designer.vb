<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubFieldDialog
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
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.NUDLen = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.NUDStart = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.LengthLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StartLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.NUDLen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(22, 35)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(67, 19)
        Me.DescriptnLabel.TabIndex = 40
        Me.DescriptnLabel.Text = "Description"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.NUDLen)
        Me.KryptonPanel.Controls.Add(Me.NUDStart)
        Me.KryptonPanel.Controls.Add(Me.LengthLabel)
        Me.KryptonPanel.Controls.Add(Me.StartLabel)
        Me.KryptonPanel.Controls.Add(Me.DescriptnLabel)
        Me.KryptonPanel.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.btnCancel)
        Me.KryptonPanel.Controls.Add(Me.btnSave)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(514, 194)
        Me.KryptonPanel.TabIndex = 0
        '
        'NUDLen
        '
        Me.NUDLen.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NUDLen.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.NUDLen.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NUDLen.CurrentValueChanged = False
        Me.NUDLen.Location = New System.Drawing.Point(190, 96)
        Me.NUDLen.Name = "NUDLen"
        Me.NUDLen.Size = New System.Drawing.Size(120, 24)
        Me.NUDLen.TabIndex = 2
        Me.NUDLen.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Left
        Me.NUDLen.UpDownAlign = Gizmox.WebGUI.Forms.LeftRightAlignment.Right
        '
        'NUDStart
        '
        Me.NUDStart.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NUDStart.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.NUDStart.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NUDStart.CurrentValueChanged = False
        Me.NUDStart.Location = New System.Drawing.Point(190, 60)
        Me.NUDStart.Name = "NUDStart"
        Me.NUDStart.Size = New System.Drawing.Size(120, 24)
        Me.NUDStart.TabIndex = 1
        Me.NUDStart.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Left
        Me.NUDStart.UpDownAlign = Gizmox.WebGUI.Forms.LeftRightAlignment.Right
        '
        'LengthLabel
        '
        Me.LengthLabel.Location = New System.Drawing.Point(22, 87)
        Me.LengthLabel.Name = "LengthLabel"
        Me.LengthLabel.Size = New System.Drawing.Size(45, 19)
        Me.LengthLabel.TabIndex = 40
        Me.LengthLabel.Text = "Length"
        '
        'StartLabel
        '
        Me.StartLabel.Location = New System.Drawing.Point(22, 61)
        Me.StartLabel.Name = "StartLabel"
        Me.StartLabel.Size = New System.Drawing.Size(34, 19)
        Me.StartLabel.TabIndex = 40
        Me.StartLabel.Text = "Start"
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(190, 32)
        Me.DescriptnKryptonTextBox.MaxLength = 40
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 0
        Me.DescriptnKryptonTextBox.WordWrap = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(233, 153)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(130, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnSave.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.btnSave.Location = New System.Drawing.Point(375, 153)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(130, 32)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        '
        'SubFieldDialog
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.Size = New System.Drawing.Size(514, 194)
        Me.Text = "Extended Description"
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.NUDLen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NUDLen As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents NUDStart As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents LengthLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StartLabel As Gizmox.WebGUI.Forms.Label

End Class
