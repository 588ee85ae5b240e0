Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FORMUI
    Inherits velvatix.UI.cmdUIPart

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FORMUI))
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.WP = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.WP)
        Me.Part.Controls.Add(Me.ActionBar1)
        Me.Part.Size = New System.Drawing.Size(946, 62)
        Me.Part.Text = "Heading"
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ActionBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(946, 40)
        Me.ActionBar1.SpecCmd1 = "btnPrint"
        Me.ActionBar1.SpecCmd2 = "btnRefresh"
        Me.ActionBar1.TabIndex = 6
        '
        'WP
        '
        Me.WP.AutoScroll = True
        Me.WP.BackColor = System.Drawing.Color.Transparent
        Me.WP.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WP.Location = New System.Drawing.Point(0, 40)
        Me.WP.Name = "WP"
        Me.WP.Size = New System.Drawing.Size(946, 614)
        Me.WP.TabIndex = 7
        '
        'FORMUI
        '
        Me.Size = New System.Drawing.Size(946, 654)
        Me.Part.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents ActionBar1 As velvatix.UI.ActionBar
    Friend WithEvents WP As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
End Namespace
