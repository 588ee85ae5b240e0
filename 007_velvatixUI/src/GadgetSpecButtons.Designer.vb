<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GadgetSpecButtons
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGui Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lab = New Gizmox.WebGUI.Forms.Label()
        Me.btnClose = New Gizmox.WebGUI.Forms.Button()
        Me.ExtendedDesc = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Lab
        '
        Me.Lab.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Lab.Location = New System.Drawing.Point(881, 0)
        Me.Lab.Name = "Lab"
        Me.Lab.Size = New System.Drawing.Size(16, 22)
        Me.Lab.TabIndex = 3
        Me.Lab.Text = "    "
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.CustomStyle = "F"
        Me.btnClose.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnClose.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(854, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(27, 22)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "X"
        '
        'ExtendedDesc
        '
        Me.ExtendedDesc.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.ExtendedDesc.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.ExtendedDesc.Location = New System.Drawing.Point(472, 0)
        Me.ExtendedDesc.Name = "Description"
        Me.ExtendedDesc.Size = New System.Drawing.Size(385, 22)
        Me.ExtendedDesc.TabIndex = 5
        Me.ExtendedDesc.Text = "_"
        Me.ExtendedDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GadgetSpecButtons
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.ExtendedDesc)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Lab)
        Me.Size = New System.Drawing.Size(900, 22)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lab As Gizmox.WebGUI.Forms.Label
    Public WithEvents btnClose As Gizmox.WebGUI.Forms.Button
    Public WithEvents ExtendedDesc As Gizmox.WebGUI.Forms.Label
  Private _tooltips1 As New Gizmox.WebGUI.Forms.ToolTip
End Class
