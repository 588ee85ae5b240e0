<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputSpecialButtons
    Inherits Gizmox.WebGUI.Forms.UserControl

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
        Me.btnUp = New Gizmox.WebGUI.Forms.Button()
        Me.btnDown = New Gizmox.WebGUI.Forms.Button()
        Me.btnUDO = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'btnUp
        '
        Me.btnUp.CustomStyle = "F"
        Me.btnUp.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnUp.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnUp.Location = New System.Drawing.Point(302, 0)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(46, 23)
        Me.btnUp.TabIndex = 0
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.CustomStyle = "F"
        Me.btnDown.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnDown.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnDown.Location = New System.Drawing.Point(256, 0)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(46, 23)
        Me.btnDown.TabIndex = 0
        '
        'btnUDO
        '
        Me.btnUDO.CustomStyle = "F"
        Me.btnUDO.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnUDO.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnUDO.Location = New System.Drawing.Point(6, 0)
        Me.btnUDO.Name = "btnUDO"
        Me.btnUDO.Size = New System.Drawing.Size(250, 23)
        Me.btnUDO.TabIndex = 0
        '
        'OutputSpecialButtons
        '
        Me.Controls.Add(Me.btnUDO)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Size = New System.Drawing.Size(348, 23)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUp As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnDown As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnUDO As Gizmox.WebGUI.Forms.Button

End Class
