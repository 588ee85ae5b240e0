Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UTEUI
    Inherits velvatix.UI.UIPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UTEUI))
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.GridEX1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.CmsGridEx1 = New velvatix.UI.cmsDataGridView(Me.components)
        Me.Part.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.GridEX1)
        Me.Part.Controls.Add(Me.ActionBar1)
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ActionBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(898, 42)
        Me.ActionBar1.SpecCmd1 = "Print"
        Me.ActionBar1.SpecCmd2 = "Refresh"
        Me.ActionBar1.TabIndex = 4
        '
        'GridEX1
        '
        Me.GridEX1.BackgroundColor = System.Drawing.Color.White
        Me.GridEX1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.GridEX1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GridEX1.Location = New System.Drawing.Point(0, 0)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(898, 642)
        Me.GridEX1.TabIndex = 5
        '
        'CmsGridEx1
        '
        Me.CmsGridEx1.TargetDGV = Me.GridEX1
        '
        'UTEUI
        '
        Me.Part.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
    Friend WithEvents GridEX1 As Gizmox.WebGUI.Forms.DataGridView
    Public WithEvents CmsGridEx1 As velvatix.UI.cmsDataGridView

End Class
End Namespace
