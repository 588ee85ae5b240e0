<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActionBar
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBoxPanel = New Gizmox.WebGUI.Forms.Panel
        Me.actTextBox = New Gizmox.WebGUI.Forms.SearchTextBox
        Me.Bar = New Gizmox.WebGUI.Forms.Panel
        Me.Button3 = New Gizmox.WebGUI.Forms.Button
        Me.Button2 = New Gizmox.WebGUI.Forms.Button
        Me.Button1 = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.TextBoxPanel.SuspendLayout()
        Me.Bar.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxPanel
        '
        Me.TextBoxPanel.Controls.Add(Me.actTextBox)
        Me.TextBoxPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.TextBoxPanel.DockPadding.Bottom = 5
        Me.TextBoxPanel.DockPadding.Left = 20
        Me.TextBoxPanel.DockPadding.Right = 20
        Me.TextBoxPanel.DockPadding.Top = 5
        Me.TextBoxPanel.Location = New System.Drawing.Point(0, 0)
        Me.TextBoxPanel.Name = "TextBoxPanel"
        Me.TextBoxPanel.Padding = New Gizmox.WebGUI.Forms.Padding(20, 5, 20, 5)
        Me.TextBoxPanel.Size = New System.Drawing.Size(155, 39)
        Me.TextBoxPanel.TabIndex = 0
        '
        'actTextBox
        '
        Me.actTextBox.AllowDrag = False
        Me.actTextBox.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Silver)
        Me.actTextBox.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.actTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.actTextBox.CustomStyle = "STB"
        Me.actTextBox.Location = New System.Drawing.Point(18, 6)
        Me.actTextBox.Name = "actTextBox"
        Me.actTextBox.Size = New System.Drawing.Size(115, 23)
        Me.actTextBox.TabIndex = 3
        Me.actTextBox.WordWrap = False
        '
        'Bar
        '
        Me.Bar.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Bar.Controls.Add(Me.Button3)
        Me.Bar.Controls.Add(Me.Button2)
        Me.Bar.Controls.Add(Me.Button1)
        Me.Bar.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Bar.DockPadding.Bottom = 2
        Me.Bar.DockPadding.Top = 2
        Me.Bar.Location = New System.Drawing.Point(155, 0)
        Me.Bar.Name = "Bar"
        Me.Bar.Padding = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 2)
        Me.Bar.Size = New System.Drawing.Size(624, 39)
        Me.Bar.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Button3.Location = New System.Drawing.Point(0, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 35)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Button2.Location = New System.Drawing.Point(474, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 35)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Button1.Location = New System.Drawing.Point(549, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 35)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        '
        'ActionBar
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.Bar)
        Me.Controls.Add(Me.TextBoxPanel)
        Me.DockPadding.Bottom = 2
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 2)
        Me.Size = New System.Drawing.Size(779, 41)
        Me.TextBoxPanel.ResumeLayout(False)
        Me.Bar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBoxPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Bar As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Button3 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button2 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Public WithEvents actTextBox As Gizmox.WebGUI.Forms.SearchTextBox

End Class
