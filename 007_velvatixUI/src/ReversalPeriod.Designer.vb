<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReversalPeriod
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.txtPeriod = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.labCustomPeriod = New Gizmox.WebGUI.Forms.RadioButton()
        Me.lbCurrentPeriod = New Gizmox.WebGUI.Forms.RadioButton()
        Me.labOriginalPeriod = New Gizmox.WebGUI.Forms.RadioButton()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel.Controls.Add(Me.txtPeriod)
        Me.KryptonPanel.Controls.Add(Me.btnCancel)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Controls.Add(Me.labCustomPeriod)
        Me.KryptonPanel.Controls.Add(Me.lbCurrentPeriod)
        Me.KryptonPanel.Controls.Add(Me.labOriginalPeriod)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(836, 228)
        Me.KryptonPanel.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "Period"
        Me.QueryLink1.LinkTextBox = Me.txtPeriod
        Me.QueryLink1.Location = New System.Drawing.Point(456, 146)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Period"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 23)
        Me.QueryLink1.TabIndex = 28
        Me.QueryLink1.TabStop = False
        '
        'txtPeriod
        '
        Me.txtPeriod.Location = New System.Drawing.Point(271, 127)
        Me.txtPeriod.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtPeriod.MaxLength = 9
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(177, 39)
        Me.txtPeriod.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(607, 127)
        Me.btnCancel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(176, 39)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(607, 41)
        Me.btnOK.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(175, 39)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'labCustomPeriod
        '
        Me.labCustomPeriod.Location = New System.Drawing.Point(72, 146)
        Me.labCustomPeriod.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labCustomPeriod.Name = "lbCustomPeriod"
        Me.labCustomPeriod.Size = New System.Drawing.Size(118, 20)
        Me.labCustomPeriod.TabIndex = 1
        Me.labCustomPeriod.Text = "Custom Period"
        '
        'lbCurrentPeriod
        '
        Me.lbCurrentPeriod.Location = New System.Drawing.Point(72, 91)
        Me.lbCurrentPeriod.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lbCurrentPeriod.Name = "lbCurrentPeriod"
        Me.lbCurrentPeriod.Size = New System.Drawing.Size(117, 20)
        Me.lbCurrentPeriod.TabIndex = 1
        Me.lbCurrentPeriod.Text = "Current Period"
        '
        'labOriginalPeriod
        '
        Me.labOriginalPeriod.Location = New System.Drawing.Point(72, 41)
        Me.labOriginalPeriod.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labOriginalPeriod.Name = "lbOriginalPeriod"
        Me.labOriginalPeriod.Size = New System.Drawing.Size(119, 20)
        Me.labOriginalPeriod.TabIndex = 0
        Me.labOriginalPeriod.Text = "Original Period"
        '
        'ReversalPeriod
        '
        Me.AcceptButton = Me.btnOK
        Me.Controls.Add(Me.KryptonPanel)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(836, 228)
        Me.Text = "ReversalPeriod"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents txtPeriod As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents labCustomPeriod As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents lbCurrentPeriod As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents labOriginalPeriod As Gizmox.WebGUI.Forms.RadioButton
End Class
