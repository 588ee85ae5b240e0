<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UIPart
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        Me._specButtons.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Protected components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Part = New Gizmox.WebGUI.Forms.HeaderedPanel()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.AutoScroll = True
        Me.Part.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.Part.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Part.CustomStyle = "HeaderedPanel"
        Me.Part.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Part.Location = New System.Drawing.Point(0, 0)
        Me.Part.Name = "Part"
        Me.Part.Size = New System.Drawing.Size(822, 494)
        Me.Part.TabIndex = 3
        Me.Part.Text = "WebUIPart"
        '
        'UIPart
        '
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.Part)
        Me.Size = New System.Drawing.Size(822, 494)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Part As Gizmox.WebGUI.Forms.HeaderedPanel

End Class
