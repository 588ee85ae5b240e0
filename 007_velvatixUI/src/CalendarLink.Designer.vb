<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalendarLink
    Inherits Gizmox.WebGUI.Forms.UserControl

    'Control overrides dispose to clean up the component list.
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

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    ' It can be modified using the Gizmox WebGUI Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DateLink = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'DateLink
        '
        Me.DateLink.ClientMode = False
        Me.DateLink.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.DateLink.CustomStyle = "NoLocalise"
        Me.DateLink.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DateLink.LinkColor = System.Drawing.Color.Blue
        Me.DateLink.Location = New System.Drawing.Point(0, 0)
        Me.DateLink.Name = "DateLink"
        Me.DateLink.Size = New System.Drawing.Size(22, 22)
        Me.DateLink.TabIndex = 0
        Me.DateLink.TabStop = True
        Me.DateLink.Text = "..."
        '
        'CalendarLink
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.DateLink)
        Me.Size = New System.Drawing.Size(22, 22)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DateLink As Gizmox.WebGUI.Forms.LinkLabel
End Class
