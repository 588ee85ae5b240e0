<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DGUI
    Inherits velvatix.UI.UIPart

    'Required by the Web Form Designer. Gizmox WebGUI only. 
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer.
    'Do not modify it using the WYSIWYG editor. 
    <System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(DGUI))
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.FlexCelViewer1 = New velvatix.UI.FlexCelViewer()
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.FlexCelViewer1)
        Me.Part.Controls.Add(Me.ActionBar1)
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(1054, 43)
        Me.ActionBar1.TabIndex = 0
        '
        'FlexCelViewer1
        '
        Me.FlexCelViewer1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.FlexCelViewer1.ControlCode = resources.GetString("FlexCelViewer1.ControlCode")
        Me.FlexCelViewer1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlexCelViewer1.Location = New System.Drawing.Point(0, 43)
        Me.FlexCelViewer1.Name = "FlexCelViewer1"
        Me.FlexCelViewer1.Size = New System.Drawing.Size(1054, 542)
        Me.FlexCelViewer1.TabIndex = 1
        '
        'DGUI
        '
        Me.Size = New System.Drawing.Size(1056, 587)
        Me.Part.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
	Friend WithEvents FlexCelViewer1 As velvatix.UI.FlexCelViewer

End Class
