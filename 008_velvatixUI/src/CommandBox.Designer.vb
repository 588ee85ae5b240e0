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

    'Required by the forms designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the forms designer
    'It can be modified using the forms designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.SearchTextBox1 = New Gizmox.WebGUI.Forms.SearchTextBox()
        Me.btnRefresh = New Gizmox.WebGUI.Forms.Button()
        Me.btnCP = New Gizmox.WebGUI.Forms.Button()
        Me.btnLogOut = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter Lanletec Short Command"
        '
        'SearchTextBox1
        '
        Me.SearchTextBox1.CustomStyle = "STB"
        Me.SearchTextBox1.Location = New System.Drawing.Point(317, 9)
        Me.SearchTextBox1.Name = "SearchTextBox1"
        Me.SearchTextBox1.Size = New System.Drawing.Size(107, 25)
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
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(448, 123)
        Me.Text = "CommandBox"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Public WithEvents SearchTextBox1 As Gizmox.WebGUI.Forms.SearchTextBox
    Friend WithEvents btnRefresh As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCP As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnLogOut As Gizmox.WebGUI.Forms.Button
End Class
