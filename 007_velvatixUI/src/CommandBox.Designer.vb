<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommandBox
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
        Me.labEnter_Lanletec_Short_Command = New Gizmox.WebGUI.Forms.Label()
        Me.SearchTextBox1 = New Gizmox.WebGUI.Forms.SearchTextBox()
        Me.btnRefresh = New Gizmox.WebGUI.Forms.Button()
        Me.btnCP = New Gizmox.WebGUI.Forms.Button()
        Me.btnLogOut = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'labEnter_Lanletec_Short_Command
        '
        Me.labEnter_Lanletec_Short_Command.AutoSize = True
        Me.labEnter_Lanletec_Short_Command.Location = New System.Drawing.Point(14, 12)
        Me.labEnter_Lanletec_Short_Command.Name = "labEnter_Lanletec_Short_Command"
        Me.labEnter_Lanletec_Short_Command.Size = New System.Drawing.Size(38, 13)
        Me.labEnter_Lanletec_Short_Command.TabIndex = 1
        Me.labEnter_Lanletec_Short_Command.Text = "Enter Lanletec Short Command"
        '
        'SearchTextBox1
        '
        Me.SearchTextBox1.CustomStyle = "STB"
        Me.SearchTextBox1.Location = New System.Drawing.Point(289, 9)
        Me.SearchTextBox1.Name = "SearchTextBox1"
        Me.SearchTextBox1.Size = New System.Drawing.Size(135, 25)
        Me.SearchTextBox1.TabIndex = 2
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(17, 57)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(110, 48)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnCP
        '
        Me.btnCP.Location = New System.Drawing.Point(145, 57)
        Me.btnCP.Name = "btnCP"
        Me.btnCP.Size = New System.Drawing.Size(158, 48)
        Me.btnCP.TabIndex = 4
        Me.btnCP.Text = "Change Password"
        Me.btnCP.UseVisualStyleBackColor = True
        '
        'btnLogOut
        '
        Me.btnLogOut.Location = New System.Drawing.Point(317, 57)
        Me.btnLogOut.Name = "btnLogOut"
        Me.btnLogOut.Size = New System.Drawing.Size(107, 48)
        Me.btnLogOut.TabIndex = 5
        Me.btnLogOut.Text = "LogOut"
        Me.btnLogOut.UseVisualStyleBackColor = True
        '
        'CommandBox
        '
        Me.Controls.Add(Me.btnLogOut)
        Me.Controls.Add(Me.btnCP)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.SearchTextBox1)
        Me.Controls.Add(Me.labEnter_Lanletec_Short_Command)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(448, 123)
        Me.Text = "CommandBox"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labEnter_Lanletec_Short_Command As Gizmox.WebGUI.Forms.Label
    Public WithEvents SearchTextBox1 As Gizmox.WebGUI.Forms.SearchTextBox
    Friend WithEvents btnRefresh As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCP As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnLogOut As Gizmox.WebGUI.Forms.Button
End Class 'Command
