<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QueryLink
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Link = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Link
        '
        Me.Link.ClientMode = False
        Me.Link.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Link.CustomStyle = "NoLocalise"
        Me.Link.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Link.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Link.LinkColor = System.Drawing.Color.Blue
        Me.Link.Location = New System.Drawing.Point(0, 0)
        Me.Link.Name = "Link"
        Me.Link.Size = New System.Drawing.Size(20, 20)
        Me.Link.TabIndex = 0
        Me.Link.TabStop = True
        Me.Link.Text = "..."
        '
        'QueryLink
        '
        Me.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Link)
        Me.MaximumSize = New System.Drawing.Size(22, 22)
        Me.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Size = New System.Drawing.Size(22, 22)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Link As Gizmox.WebGUI.Forms.LinkLabel

End Class
