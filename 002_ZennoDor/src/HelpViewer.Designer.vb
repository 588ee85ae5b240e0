<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpViewer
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
        Me.panelRelatedHelps = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.HelpBox = New Gizmox.WebGUI.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'panelRelatedHelps
        '
        Me.panelRelatedHelps.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.panelRelatedHelps.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.panelRelatedHelps.Location = New System.Drawing.Point(5, 348)
        Me.panelRelatedHelps.Name = "panelRelatedHelps"
        Me.panelRelatedHelps.Size = New System.Drawing.Size(866, 87)
        Me.panelRelatedHelps.TabIndex = 0
        '
        'HelpBox
        '
        Me.HelpBox.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.HelpBox.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.HelpBox.Html = "RichTextBox1"
        Me.HelpBox.Location = New System.Drawing.Point(5, 5)
        Me.HelpBox.Name = "HelpBox"
        Me.HelpBox.Size = New System.Drawing.Size(866, 343)
        Me.HelpBox.TabIndex = 1
        '
        'HelpViewer
        '
        Me.Controls.Add(Me.HelpBox)
        Me.Controls.Add(Me.panelRelatedHelps)
        Me.DockPadding.All = 5
        Me.KeyFilter = Gizmox.WebGUI.Forms.KeyFilter.Escape
        Me.Size = New System.Drawing.Size(876, 440)
        Me.Text = "HelpViewer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelRelatedHelps As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents HelpBox As Gizmox.WebGUI.Forms.RichTextBox
End Class
